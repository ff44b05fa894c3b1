' A user control that keeps an editable grid of pictures for one key, made of Class_ocean.SOFTID,
' an imgid and a 业务类型 value. It loads that key's rows from the imglist table, lets the user add
' pictures from a file dialog, a clipboard image or copied files, and lets the user reorder,
' delete or clear them. Save then writes the rows back. init must run first: it stores the key and
' fills DT. DT is bound to DGV, and an unbound image column 图片 is rebuilt with every new binding
' and filled by dgv_disp_pic. A row id of 0 marks a local picture that save still has to upload.
' Option Compare Text makes the = string comparisons in this file case-insensitive.
Option Compare Text

Public Class UC_imglist

    ''' <summary>
    ''' Holds the path returned by Img_compress for the last picture added, so after a multi-file
    ''' add only the final file's path remains. Add clears it first; the two paste paths only
    ''' overwrite it when they succeed.
    ''' </summary>
    Public Add_Pic_fullpath_picfn As String = ""

    ''' <summary>
    ''' The row store bound to DGV, with columns 序号, 图片描述, 更新日期, id and picfn. dgv_init replaces it
    ''' with a new table, so any reference taken before that call no longer belongs to the grid.
    ''' </summary>
    Dim DT As New DataTable

    Dim _imgid As String = ""
    Dim _ywlx As String = ""

    ''' <summary>
    ''' Starts at Class_ocean.retval_maximgnum; the Max_pic_num setter can lower it but never raise
    ''' it above that value.
    ''' </summary>
    Dim _max_pic_num As Integer = Class_ocean.retval_maximgnum
    Dim _only_look_flag As Boolean = False
    ''' <summary>
    ''' Setting true hides only the add, delete and clear buttons; the other buttons keep their
    ''' visibility.
    ''' </summary>
    Property Only_look_flag() As Boolean
        Get
            Return _only_look_flag
        End Get
        Set(ByVal value As Boolean)
            _only_look_flag = value

            btnadd.Visible = Not _only_look_flag
            btndel.Visible = Not _only_look_flag
            btncls.Visible = Not _only_look_flag


        End Set
    End Property

    Property Max_pic_num() As Integer
        Get
            Return _max_pic_num
        End Get
        Set(ByVal value As Integer)
            _max_pic_num = value
            ' Clamp example: with a ceiling of 9, setting 20 stores 9, while setting 3 keeps 3.
            If _max_pic_num > Class_ocean.retval_maximgnum Then
                _max_pic_num = Class_ocean.retval_maximgnum
            End If
        End Set
    End Property



    ''' <summary>
    ''' InitializeComponent must run before dgv_init, because dgv_init binds and configures DGV,
    ''' which the designer code creates.
    ''' </summary>
    Sub New()
        '创建列表
        InitializeComponent()
        '定义dgv格式
        dgv_init()
    End Sub
    Sub init(ByVal imgid As String, _
             ByVal ywlx As String)

        ' Runs before the key is stored and before load_imglist, which builds its query from
        ' Class_ocean.SOFTID.
        ASHX.mdl_ashx.init_softid()


        _imgid = imgid

        _ywlx = ywlx

        load_imglist()


    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. it's becomes
    ''' it''s; Nothing becomes an empty string.
    ''' </summary>
    Private Function Sql_Str(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the grid through dgv_init, then fills DT with the key's rows in id order and
    ''' rebinds it. An empty imgid returns True and leaves the grid empty; a failure shows the
    ''' message and returns False. The picture cells are not filled here; dgv_disp_pic does that.
    ''' </summary>
    Private Function load_imglist()

        dgv_init()
        If _imgid = "" Then
            Return True
        End If
        Dim strSQL As String = ""
        Dim DBr As OleDb.OleDbDataReader = Nothing
        Try
            strSQL = "select * from imglist where softid='" & Sql_Str(Class_ocean.SOFTID) & "' and imgid='" & Sql_Str(_imgid) & "' and 业务类型='" & Sql_Str(_ywlx) & "' order by id"


            CNmain.RunSql(strSQL, DBr)

            While DBr.Read

                Dim newRowData As DataRow = DT.NewRow

                ' Numbers each row from the grid's current row count, so the first row read gets
                ' 1.
                newRowData("序号") = DGV.Rows.Count + 1

                newRowData("图片描述") = DBr.Item("图片描述").ToString
                newRowData("更新日期") = DBr.Item("更新日期").ToString

                newRowData("id") = DBr.Item("id")
                newRowData("picfn") = DBr.Item("picfn")


                DT.Rows.Add(newRowData)

            End While

            DGV.DataSource = DT
            dgv_add_col_pic()

            Return True
        Catch ex As Exception

            MessageBox.Show("显示图片失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            ' Closing in Finally runs on both success and failure; the Nothing check covers a
            ' RunSql failure before the reader was assigned.
            If IsNothing(DBr) = False Then DBr.Close()
        End Try


    End Function

    ''' <summary>
    ''' With r out of range (for example -1) every row is redrawn; otherwise only row r is. An http
    ''' name longer than 5 characters is downloaded straight into the cell. Otherwise a positive id
    ''' means a stored name, read from the local save path and fetched by file_down when missing,
    ''' while id 0 means picfn is already a local path. Any exception ends the whole loop silently,
    ''' so later rows keep no picture.
    ''' </summary>
    Sub dgv_disp_pic(ByVal r As Integer)
        Dim sr As Integer '开始行
        Dim er As Integer '结束行
        Try

            sr = 0
            er = 0
            If DGV.Rows.Count = 0 Then Exit Sub
            If r < 0 Or r > DGV.Rows.Count - 1 Then
                sr = 0
                er = DGV.Rows.Count - 1
            Else
                sr = r
                er = r
            End If
            Dim rr As Integer


            Dim picfn As String
            Dim id As Long
            For rr = sr To er
                Dim Dgvr As DataGridViewRow = DGV.Rows(rr) '获取当前行
                Dgvr.Height = 100

                picfn = DGV.Rows(rr).Cells("picfn").Value.ToString
                id = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(DGV.Rows(rr).Cells("id").Value)


                ' The length guard keeps Substring(0, 4) from throwing on short names; both sides
                ' are upper-cased, so the http prefix matches in any case.
                If picfn.Length > 5 Then
                    If picfn.Substring(0, 4).ToUpper = "http".ToUpper Then
                        Using web As New System.Net.WebClient
                            Dgvr.Cells("图片").Value = System.Drawing.Image.FromStream(New System.IO.MemoryStream(web.DownloadData(picfn)))
                        End Using
                        Continue For
                    End If
                End If

                If id > 0 Then
                    If IO.File.Exists(http_fileupload.mdl_http_fileupload.LOA_Str_IMGlist_Down_local_save_path & picfn) = False Then
                        picfn = file_down(picfn)
                    Else
                        picfn = http_fileupload.mdl_http_fileupload.LOA_Str_IMGlist_Down_local_save_path & picfn
                    End If

                End If


                ' pic loads the file, and its Image is re-encoded as PNG into a memory stream and
                ' decoded again, so the cell gets its own Image object rather than the control's.
                pic.Load(picfn)

                Dim _MemoryStream As New System.IO.MemoryStream

                '保存到内存
                pic.Image.Save(_MemoryStream, System.Drawing.Imaging.ImageFormat.Png)
                _MemoryStream.Position = 0

                '先判断内存是否有图片
                If _MemoryStream Is Nothing Then

                Else

                    '从内存读取图片
                    Dim img As Image = System.Drawing.Image.FromStream(_MemoryStream)

                    Dgvr.Cells("图片").Value = img
                End If

            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes any existing 图片 column before adding a new one, so repeated calls after each rebind
    ''' never stack duplicate columns. Exit For is needed because the column collection changes
    ''' inside the For Each. Errors are swallowed.
    ''' </summary>
    Private Sub dgv_add_col_pic()

        Try
            For Each column As DataGridViewColumn In DGV.Columns
                If column.Name = "图片" Then
                    DGV.Columns.RemoveAt(column.Index) : Exit For
                End If
            Next

            Dim imgcol = New DataGridViewImageColumn
            imgcol.HeaderText = "图片"
            imgcol.Name = "图片"
            imgcol.ImageLayout = DataGridViewImageCellLayout.Zoom

            DGV.Columns.Add(imgcol)
            DGV.Columns("图片").Width = 250
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Setting DataSource to Nothing and then to the new DT makes the grid regenerate its columns
    ''' from DT, so every .Columns lookup below depends on DT's column names. Only 图片描述 stays
    ''' editable.
    ''' </summary>
    Private Sub dgv_init()

        DT = New DataTable
        DT.Columns.Add("序号", GetType(Integer))

        DT.Columns.Add("图片描述", GetType(String))
        DT.Columns.Add("更新日期", GetType(String))

        DT.Columns.Add("id", GetType(Long))
        DT.Columns.Add("picfn", GetType(String))

        With DGV

            .DataSource = Nothing
            .DataSource = DT

            .ReadOnly = False
            .Columns("序号").ReadOnly = True


            .Columns("序号").Width = 60

            .Columns("序号").DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke

            .Columns("序号").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("序号").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


            .Columns("图片描述").ReadOnly = False
            .Columns("图片描述").Width = 200

            .Columns("更新日期").ReadOnly = True
            .Columns("更新日期").Width = 140

            .Columns("id").ReadOnly = True
            .Columns("id").Visible = False

            .Columns("picfn").ReadOnly = True
            .Columns("picfn").Visible = False

            Dim r As Integer
            ' Sorting is turned off on every bound column because the move and renumber routines
            ' use a grid row index as a DT row index, which only matches while the grid shows DT's
            ' order.
            For r = 0 To .Columns.Count - 1
                .Columns(r).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        End With

        dgv_add_col_pic()
    End Sub

    ''' <summary>
    ''' Deletes every imglist row under sou_imgid for this softid and 业务类型, then inserts each grid
    ''' row under imgid. The caller can therefore rewrite the same key, or move the set to a new
    ''' key, by passing two different ids. Every inserted row gets the current time as its update
    ''' date. Errors from RunSql are not caught here.
    ''' </summary>
    Sub save(ByVal imgid As String, ByVal sou_imgid As String)

        '修改时触发保存
        ASHX.mdl_ashx.init_softid()


        Dim strsql As String = ""
        strsql = "delete * from imglist where softid='" & Sql_Str(Class_ocean.SOFTID) & "' and  imgid='" & Sql_Str(sou_imgid) & "' and 业务类型='" & Sql_Str(_ywlx) & "'"

        CNmain.RunSql(strsql)

        Dim DBr As OleDb.OleDbDataReader = Nothing

        For Each DgvR As DataGridViewRow In DGV.Rows

            Dim id As Long = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(DgvR.Cells("id").Value)
            Dim picfn As String = DgvR.Cells("picfn").Value.ToString
            Dim picfn_show As String = picfn
            Dim remark As String = DgvR.Cells("图片描述").Value.ToString

            ' The description goes through OC_Str_Rules before Sql_Str quotes it for the insert.
            remark = MyProg.Mdl_公共子程序.OC_Str_Rules(remark)
            ' A row whose picfn is an http address gets the id 88888888. Because that id is
            ' positive, the row skips the upload below and its address is stored as it is.
            If picfn.Length > 5 Then
                If picfn.Substring(0, 4).ToUpper = "http".ToUpper Then
                    DgvR.Cells("id").Value = 88888888
                    id = 88888888
                End If
            End If

            ' Uploads a local picture and writes the returned name back into the row. The positive
            ' id that follows stops a second save of the same grid from uploading the picture
            ' again.
            If id <= 0 Then
                Dim picfn_server As String = picfn

                picfn_show = file_upload(picfn_server)

                DgvR.Cells("picfn").Value = picfn_show
                DgvR.Cells("id").Value = 88888888
            End If

            strsql = "insert into imglist (业务类型,softid,imgid,图片描述,picfn,更新日期,bkid) values "
            strsql = strsql & "('" & Sql_Str(_ywlx) & "','" & Sql_Str(Class_ocean.SOFTID) & "','" & Sql_Str(imgid) & "','" & Sql_Str(remark) & "','" & Sql_Str(picfn_show) & "','" & Now.ToString(OC_format_DateTime) & "',0)"

            CNmain.RunSql(strsql)

        Next



    End Sub

    ''' <summary>
    ''' Shows row r in frmimg_disp, or shows a message when r is out of range. For a row with a
    ''' nonzero id whose picfn is not an existing file, file_down is called first so the local cache
    ''' holds the file. http rows jump straight to the display.
    ''' </summary>
    Sub look(ByVal r As Integer)
        Dim id As Long = 0
        Dim picfn As String = ""
        Dim picremark As String = ""
        If r < 0 Or r > DGV.Rows.Count - 1 Then

            MessageBox.Show("没有图片可以查看!")

        Else
            picremark = DGV.Rows(r).Cells("图片描述").Value.ToString
            id = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(DGV.Rows(r).Cells("id").Value.ToString)
            picfn = DGV.Rows(r).Cells("picfn").Value.ToString
            If picfn.Length > 5 Then
                If picfn.Substring(0, 4).ToUpper = "http".ToUpper Then
                    '是http开头 则说明是客服端模式
                    GoTo disp

                End If
            End If

            If id = 0 Then

            Else
                If IO.File.Exists(picfn) = False Then
                    '下载文件
                    picfn = file_down(picfn)
                Else
                    '直接显示不用下载了
                End If
            End If

disp:
            Disp_pic(r)
        End If

    End Sub
    ''' <summary>
    ''' Reuses an open frmimg_disp when Check_WinForm_Open returns one. If driving that form throws,
    ''' the code falls through and opens a new one. The form receives Me and the row index, so it
    ''' reads the picture from this control.
    ''' </summary>
    Private Sub Disp_pic(ByVal R As Integer)


        Dim open_form As Object
        open_form = MyProg.Mdl_公共子程序.Check_WinForm_Open("frmimg_disp")
        If Not IsNothing(open_form) Then
            Try
                CType(open_form, frmimg_disp).TopLevel = True
                CType(open_form, frmimg_disp).Visible = True
                CType(open_form, frmimg_disp).Focus()
                CType(open_form, frmimg_disp).disp_pic(Me, R)
                Exit Sub
            Catch ex As Exception

            End Try
        End If

        Dim frm As New frmimg_disp
        If frm Is Nothing OrElse frm.IsDisposed = True Then
            Exit Sub
        End If

        frm.Show()
        frm.TopLevel = True

        frm.disp_pic(Me, R)
    End Sub

    ''' <summary>
    ''' Returns a local path for a picture name, downloading it into the cache directory only when
    ''' it is not already there. It returns an empty string on any failure, including names shorter
    ''' than 4 characters, where Substring throws.
    ''' </summary>
    Function file_down(ByVal server_picfn As String) As String
        '下载文件
        Try
            If IO.Directory.Exists(http_fileupload.mdl_http_fileupload.LOA_Str_IMGlist_Down_local_save_path) = False Then
                IO.Directory.CreateDirectory(http_fileupload.mdl_http_fileupload.LOA_Str_IMGlist_Down_local_save_path)
            End If

            Dim picfn As String = ""
            Dim local_picfn As String = ""
            If server_picfn.Substring(0, 4).ToUpper = "http".ToUpper Then

                ' InStrRev is 1-based, so Substring(i) starts just after the last slash. If that
                ' slash is at position 11 of a 16-character address, Substring(11, 5) yields the
                ' 5-character file name.
                Dim i As Integer = InStrRev(server_picfn, "/")
                If i > 0 Then
                    picfn = server_picfn.Substring(i, server_picfn.ToString.Length - i)
                Else
                    picfn = server_picfn
                End If



            Else
                picfn = server_picfn
            End If

            local_picfn = http_fileupload.mdl_http_fileupload.LOA_Str_IMGlist_Down_local_save_path & picfn


            If IO.File.Exists(local_picfn) Then

                Return local_picfn
            End If
            Dim URL As String



            If server_picfn.Substring(0, 4).ToUpper = "http".ToUpper Then
                URL = server_picfn
            Else
                ' A stored name that is not an address is fetched by prefixing
                ' LOA_Str_IMGlist_url_look_first.
                URL = ASHX.mdl_ashx.LOA_Str_IMGlist_url_look_first & server_picfn

            End If

            Dim web As New System.Net.WebClient
            web.DownloadFile(URL, local_picfn)
            web.Dispose()
            ' The file's existence is checked again so that a download leaving no file still
            ' returns an empty string.
            If IO.File.Exists(local_picfn) Then

                Return local_picfn

            End If


            Return ""


        Catch ex As Exception
            Return ""
        End Try



    End Function

    Private Function file_upload(ByVal loc_fulllpathfn As String) As String

        ' Whatever upload_file returns becomes the picfn that save stores for the row.
        file_upload = http_fileupload.mdl_http_fileupload.upload_file(loc_fulllpathfn)

    End Function
    ''' <summary>
    ''' The limit is checked before the dialog and again after it. GetUpperBound(0) is the file
    ''' count minus 1: with a limit of 9, 7 rows and 3 chosen files, 7 + 2 + 1 = 10 &gt; 9, so
    ''' nothing is added. Each file is compressed with Img_compress and 1024, and the returned path
    ''' is added as a new unsaved row.
    ''' </summary>
    Function Add() As Boolean
        Add_Pic_fullpath_picfn = ""
        If DGV.Rows.Count >= _max_pic_num Then

            MessageBox.Show("您最多可以添加 " & Max_pic_num.ToString & " 张图片!" & vbCrLf & "需要添加更多的图片请联系管理员!")

            Return False
        End If

        Dim selfn As String = ""
        Dim r As Integer
        Dim file_up_down As OpenFileDialog = New OpenFileDialog()

        '初始化可被选择的文件类型
        file_up_down.Filter = "图片文件|*.jpg;*.bmp;*.gif;*.png"
        file_up_down.FilterIndex = 1
        file_up_down.Multiselect = True


        If file_up_down.ShowDialog() = Windows.Forms.DialogResult.OK Then
            '选择了文件

            If DGV.Rows.Count + file_up_down.FileNames.GetUpperBound(0) + 1 > _max_pic_num Then
                MessageBox.Show("您最多可以添加 " & Max_pic_num.ToString & " 张图片!" & vbCrLf & "需要添加更多的图片请联系管理员!")

                Return False

            End If
            '设置眏射所有被选择的文件
            For r = 0 To file_up_down.FileNames.GetUpperBound(0)
                Dim picurl As String = http_fileupload.mdl_http_fileupload.Img_compress(file_up_down.FileNames(r), 1024)

                insert_row(picurl, "")
                Add_Pic_fullpath_picfn = picurl

            Next

            dgv_disp_pic(-1)

            Return True

        Else
            Return False

        End If

    End Function
    ''' <summary>
    ''' Appends an unsaved row (id 0) numbered from the grid count, then rebinds and redraws all
    ''' pictures. Adding n rows therefore redraws the grid n times.
    ''' </summary>
    Sub insert_row(ByVal picurl As String, ByVal remark As String)

        Dim newRowData As DataRow = DT.NewRow

        newRowData("序号") = DGV.Rows.Count + 1



        newRowData("图片描述") = remark
        newRowData("更新日期") = Now.ToString(OC_format_DateTime)

        newRowData("id") = 0
        newRowData("picfn") = picurl

        DT.Rows.Add(newRowData)
        DGV.DataSource = DT

        dgv_disp_pic(-1)
    End Sub
    ''' <summary>
    ''' Selected rows are removed from the bottom up so the remaining indexes stay valid. With no
    ''' selection, the current row is removed instead. Survivors are then renumbered, because the
    ''' deleted rows leave gaps in 序号.
    ''' </summary>
    Private Function del() As Boolean


        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False


        End If

        Dim res As Boolean = False
        Dim i As Integer
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected Then
                DGV.Rows.RemoveAt(i)
                res = True

            End If

        Next
        If res = False Then
            If Not DGV.CurrentRow Is Nothing Then
                DGV.Rows.Remove(DGV.CurrentRow)
                res = True
            End If
        End If

        If res Then
            re_xh()
            Return True
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
            Return False
        End If


    End Function
    Private Sub re_xh()

        Dim i As Integer
        ' Numbering starts at 1 in grid order, matching how load_imglist and insert_row assign 序号.
        For i = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("序号").Value = i + 1
        Next

    End Sub
    Private Sub cls()


        ' DT ends up as the grid's own source table, so Clear empties the rows the grid shows;
        ' save would then delete the source key's rows and insert none.
        DT = New DataTable
        DT = DGV.DataSource

        DT.Clear()


        DGV.DataSource = DT
    End Sub
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Add()
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click

        If DGV.Rows.Count = 0 Then
            Exit Sub
        End If

        ' With no current row, row 0 is shown.
        Dim r As Integer = 0
        If Not IsNothing(DGV.CurrentRow) Then
            r = DGV.CurrentRow.Index
        End If

        look(r)


    End Sub

    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        del()

    End Sub

    Private Sub btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        cls()
    End Sub

    ''' <summary>
    ''' An empty grid is always allowed; otherwise pictures need a non-empty Class_ocean.SOFTID.
    ''' </summary>
    Function check_allow_user_flag() As Boolean
        '判断是否可以使用图片功能
        If DGV.Rows.Count = 0 Then
            Return True
        End If
        Dim v As String = ""

        If Class_ocean.SOFTID = "" Then

            MessageBox.Show("您目前不可以使用图片功能!" & vbCrLf & "请先在菜单【增值服务】--【设置商家编号】")
            Return False

        End If

        Return True
    End Function

    Private Sub btnup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnup.Click

        Dgv_Row_Move_Up(DGV)
    End Sub


    Private Sub btndown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndown.Click
        Dgv_Row_Move_Down(DGV)
    End Sub
    ''' <summary>
    ''' Moves the first selected row, or the current row when none is selected, one place down. The
    ''' last row is refused. The values are copied into a new DataRow before RemoveAt, then the copy
    ''' is inserted at index + 1. Afterwards the table is rebound, that row's picture is redrawn,
    ''' the row is reselected and 序号 is renumbered. When no row is selected, SelectedRows()(0)
    ''' throws and the Catch falls back to CurrentRow.
    ''' </summary>
    Private Function Dgv_Row_Move_Down(ByRef DGV As DataGridView) As Boolean
        '下移

        Try

            Dim r_rowindex As Integer
            Dim Row_cellV() As Object
            Dim sou_row As DataRow
            Dim DtSource As DataTable

            If DGV.Rows.Count = 0 Then
                Return False
            End If
            r_rowindex = -1
            If DGV.SelectedRows() Is Nothing Then

                If DGV.CurrentRow Is Nothing Then
                    MessageBox.Show("请先选择表格中要上移的行!")
                    Return False
                End If

                r_rowindex = DGV.CurrentRow.Index()
            Else

                Try
                    r_rowindex = DGV.SelectedRows()(0).Index()
                Catch ex As Exception
                    r_rowindex = DGV.CurrentRow.Index()

                End Try

            End If

            If r_rowindex = DGV.RowCount - 1 Then
                MessageBox.Show("已经到最末尾行！")
                Return False
            End If

            DtSource = New DataTable
            DtSource = DGV.DataSource
            ReDim Row_cellV(DtSource.Columns.Count - 1)
            Dim c As Integer
            For c = 0 To DtSource.Columns.Count - 1


                Row_cellV(c) = DtSource.Rows(r_rowindex)(c)
            Next

            sou_row = DtSource.NewRow

            Dim c1 As Integer


            For c1 = 0 To DtSource.Columns.Count - 1

                sou_row(c1) = Row_cellV(c1)

            Next

            DtSource.Rows.RemoveAt(r_rowindex)

            DtSource.Rows.InsertAt(sou_row, r_rowindex + 1)

            DGV.DataSource = DtSource
            dgv_disp_pic(r_rowindex + 1)

            DGV.ClearSelection()

            DGV.CurrentCell = DGV.Rows(r_rowindex + 1).Cells(0)
            DGV.Rows(r_rowindex + 1).Selected = True

            'dgv序号重写
            Dgv_XH_rewrite(DGV)

            Return True

        Catch ex As Exception
            MessageBox.Show("表格的行下移失败！" & vbCrLf & ex.Message)
            Return False
        End Try




    End Function
    ''' <summary>
    ''' Mirror of Dgv_Row_Move_Down: the first row is refused, and the copied row is inserted at
    ''' index - 1, where its picture is redrawn and selection set.
    ''' </summary>
    Private Function Dgv_Row_Move_Up(ByRef DGV As DataGridView) As Boolean
        '上移

        Try

            Dim r_rowindex As Integer
            Dim Row_cellV() As Object
            Dim sou_row As DataRow
            Dim DtSource As DataTable

            If DGV.Rows.Count = 0 Then
                Return False
            End If
            r_rowindex = -1
            If DGV.SelectedRows() Is Nothing Then

                If DGV.CurrentRow Is Nothing Then
                    MessageBox.Show("请先选择表格中要上移的行!")
                    Return False
                End If

                r_rowindex = DGV.CurrentRow.Index()
            Else

                Try
                    r_rowindex = DGV.SelectedRows()(0).Index()
                Catch ex As Exception
                    r_rowindex = DGV.CurrentRow.Index()

                End Try

            End If

            If r_rowindex = 0 Then
                MessageBox.Show("已经到最顶行！")
                Return False
            End If

            DtSource = New DataTable
            DtSource = DGV.DataSource
            ReDim Row_cellV(DtSource.Columns.Count - 1)
            Dim c As Integer
            For c = 0 To DtSource.Columns.Count - 1
                Row_cellV(c) = DtSource.Rows(r_rowindex)(c)
            Next

            sou_row = DtSource.NewRow

            Dim c1 As Integer


            For c1 = 0 To DtSource.Columns.Count - 1
                sou_row(c1) = Row_cellV(c1)
            Next

            DtSource.Rows.RemoveAt(r_rowindex)

            DtSource.Rows.InsertAt(sou_row, r_rowindex - 1)

            DGV.DataSource = DtSource
            dgv_disp_pic(r_rowindex - 1)

            DGV.ClearSelection()

            DGV.CurrentCell = DGV.Rows(r_rowindex - 1).Cells(0)
            DGV.Rows(r_rowindex - 1).Selected = True

            'dgv序号重写
            Dgv_XH_rewrite(DGV)

            Return True

        Catch ex As Exception
            MessageBox.Show("表格的行上移失败！" & vbCrLf & ex.Message)
            Return False
        End Try



    End Function

    '1、dgv序号列重写
    Private Sub Dgv_XH_rewrite(ByRef Dgv As DataGridView)
        ' Does nothing when no 序号 column exists; otherwise it numbers rows from 1 in grid order
        ' and stops after that column.
        Dim c, i As Integer
        For c = 0 To Dgv.Columns.Count - 1
            If Dgv.Columns(c).Name.ToString = "序号" Then
                For i = 0 To Dgv.Rows.Count - 1
                    Dgv.Rows(i).Cells("序号").Value = i + 1
                Next
                Exit Sub
            End If
        Next
    End Sub

    Private Sub btnpaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnpaste.Click
        add_pasteimg()
    End Sub

    Function add_pasteimg() As Boolean


        ' A paste adds at most one picture, so the check only needs room for one more row.
        If DGV.Rows.Count + 1 > _max_pic_num Then
            MessageBox.Show("您最多可以添加 " & Max_pic_num.ToString & " 张图片!" & vbCrLf & "需要添加更多的图片请联系管理员!")
            Return False
        End If
        '看看剪贴板有没有图片
        Dim picst As String = http_fileupload.mdl_http_fileupload.ClipToJpg
        ' ClipToJpg returns an empty string when the clipboard holds no image.
        If picst = "" Then
            MessageBox.Show("剪贴板中没有图像信息,请先截图操作,或是复制图片")
            Return False
        End If
        Dim picurl As String = http_fileupload.mdl_http_fileupload.Img_compress(picst, 1024)


        insert_row(picurl, "")
        Add_Pic_fullpath_picfn = picurl
        Return True

    End Function

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        With DGV
            If .CurrentCell Is Nothing Then Exit Sub


            ' A double-click on any cell opens the viewer exactly as the look button does,
            ' including its fallback to row 0.
            btnlook_Click(Me, Nothing)

        End With
    End Sub

    Private Sub btnpastefile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpastefile.Click
        add_copyfile()
    End Sub

    ''' <summary>
    ''' Keeps only copied files that exist and have a bmp, jpg, png or gif extension; other files
    ''' are skipped silently. r is the last index, so r + 1 files were kept. With a limit of 9 and 8
    ''' rows, two kept files give 8 + 1 + 1 = 10 &gt; 9, and the whole batch is rejected. Any
    ''' exception shows its message and returns False.
    ''' </summary>
    Function add_copyfile() As Boolean
        Try
            Dim file_arr(), src_fn As String
            Dim r, i As Integer
            file_arr = Nothing : r = -1
            If IsNothing(Clipboard.GetDataObject()) Then Return False

            Dim co As Integer = Clipboard.GetFileDropList().Count
            If co = 0 Then

                MessageBox.Show("请先复制选中的文件")
                Return False

            End If

            Dim ext As String
            For i = 0 To co - 1


                src_fn = Clipboard.GetFileDropList().Item(i).ToString
                If IO.File.Exists(src_fn) Then

                    ext = IO.Path.GetExtension(src_fn)

                    Select Case ext.ToUpper

                        Case ".bmp".ToUpper, ".jpg".ToUpper, ".png".ToUpper, ".gif".ToUpper

                            r = r + 1
                            ReDim Preserve file_arr(r)

                            file_arr(r) = src_fn


                    End Select

                End If

            Next


            If r = -1 Then
                Dim ts As String
                ts = "没有图片文件" & vbCrLf & "图片文件类型: bmp  jpg  png  gif"
                MessageBox.Show(ts)
                Return False
            End If

            If DGV.Rows.Count + r + 1 > _max_pic_num Then
                MessageBox.Show("您最多可以添加 " & Max_pic_num.ToString & " 张图片!" & vbCrLf & "需要添加更多的图片请联系管理员!")
                Return False
            End If

            Dim j As Integer
            For j = 0 To r
                Dim picurl As String = http_fileupload.mdl_http_fileupload.Img_compress(file_arr(j), 1024)
                insert_row(picurl, "")
                Add_Pic_fullpath_picfn = picurl

            Next

            dgv_disp_pic(-1)

            Return True

        Catch ex As Exception
            MessageBox.Show("从复制文件导入失败!" & vbCrLf & ex.Message)
            Return False

        End Try

    End Function


End Class
