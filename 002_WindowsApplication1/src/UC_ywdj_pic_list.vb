' Manages a strip of picture tiles attached to one business document, keyed by business type and
' document number. initval stores both keys and loads the existing rows from 单据图片, while the add
' button collects one new image from a pasted clipboard image, copied files or a file dialog. Each
' tile is stored in piclist at the index it receives as its array id, and its close button is
' wired back to btncls_Click. When Work_db_flag is set, each add or delete calls the database
' helper first, and the tile change is dropped if that call returns False.
Option Compare Text
Imports WindowsApplication1.ywdj_pic
Imports WindowsApplication1.http_fileupload

Public Class UC_ywdj_pic_list

    ''' <summary>
    ''' Highest index handed out so far; starting at -1 gives the first tile index 0, and it only
    ''' grows, so removed tiles leave Nothing holes in piclist instead of shifting other tiles'
    ''' indexes.
    ''' </summary>
    Dim picnum As Integer = -1
    Public piclist() As UC_ywdj_picfn = Nothing
    Dim _ywlx As String = "" '业务类型  
    Dim _djbh As String = ""

    Dim _Work_db_flag As Boolean = False
    Public Property Work_db_flag() As Boolean
        Get
            Return _Work_db_flag
        End Get
        Set(ByVal value As Boolean)
            _Work_db_flag = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing is reset here, so loaded rows are appended after any tiles already present; setdjbh
    ''' changes only the key used by later adds and deletes, without loading.
    ''' </summary>
    Public Sub initval(ywlx As String, djbh As String)
        _ywlx = ywlx
        _djbh = djbh
        load_allpicfn_from_djbh()
    End Sub
    Public Sub setdjbh(djbh As String)
        _djbh = djbh
    End Sub
    ''' <summary>
    ''' picnum is left unchanged, so the next tile takes the next index and ReDim Preserve rebuilds
    ''' piclist with Nothing in the lower slots, which get_pic_num skips.
    ''' </summary>
    Public Sub cls()
        piclist = Nothing
        ' Walks backwards because removing a control shifts the indexes of those after it.
        For i As Integer = Me.Controls.Count - 1 To 0 Step -1
            Dim c As Control = Me.Controls(i)
            If TypeOf (c) Is UC_ywdj_picfn Then
                Me.Controls.Remove(c)
                c.Dispose()
            End If
        Next
        For Each ct In Me.Controls
            If TypeOf (ct) Is UC_ywdj_picfn Then
                Me.Controls.Remove(ct)
            End If
        Next

        For Each ct In Me.Controls
            If TypeOf (ct) Is UC_ywdj_picfn Then
                Me.Controls.Remove(ct)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Affects only the tiles present at the time of the call.
    ''' </summary>
    Public Sub disable()
        btnpicadd.Visible = False
        For Each ct In Me.Controls
            If TypeOf (ct) Is UC_ywdj_picfn Then
                DirectCast(ct, UC_ywdj_picfn).btncls.Visible = False
            End If
        Next
    End Sub


    Private Sub btnpicadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpicadd.Click

        Dim Dr As DialogResult
        ' The chooser's result picks the source: OK pastes a clipboard image, Abort takes copied
        ' files, Yes opens a file browser, and Cancel or any other result stops.
        With New frmset_hyxcx_chat_send_img
            Dr = .ShowDialog()
        End With
        If Dr = DialogResult.Cancel Then Exit Sub

        Dim Pic_pathfilename As String = ""
        Select Case Dr
            Case DialogResult.OK : Pic_pathfilename = add_pasteimg()
            Case DialogResult.Abort : Pic_pathfilename = add_copyfile()
            Case DialogResult.Yes
                With New System.Windows.Forms.OpenFileDialog
                    .Filter = "图片文件|*.jpg;*.bmp;*.gif;*.png"
                    .FilterIndex = 1
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Pic_pathfilename = .FileName
                    End If
                End With
            Case Else : Exit Sub
        End Select

        ' Covers both an empty path from a failed source and a file that no longer exists.
        If System.IO.File.Exists(Pic_pathfilename) = False Then Exit Sub
        add_from_fn(Pic_pathfilename)
    End Sub
    Function add_pasteimg() As String
        Dim Pic_pathfilename As String = ClipToJpg()
        If Pic_pathfilename = "" Then
            MessageBox.Show("剪贴板中没有图像信息,请先截图操作,或是复制图片")
            Return ""
        End If
        Return Pic_pathfilename
    End Function
    ''' <summary>
    ''' Keeps copied files whose extension is bmp, jpg, png or gif, compared in upper case, but
    ''' returns only the first; copying a.txt, b.PNG and c.jpg yields b.PNG.
    ''' </summary>
    Function add_copyfile() As String
        Try
            Dim arr_fn() As String = Nothing
            Dim arr_fn_num As Integer = -1
            If IsNothing(Clipboard.GetDataObject()) Then
                Return False
            End If

            Dim CNUM As Integer = Clipboard.GetFileDropList.Count
            If CNUM = 0 Then
                MessageBox.Show("请先复制选中的文件")
                Return False
            End If
            Dim i As Integer
            For i = 0 To CNUM - 1 Step 1
                Dim fn As String = Clipboard.GetFileDropList.Item(i).ToString
                If System.IO.File.Exists(fn) Then
                    Dim Ext As String = IO.Path.GetExtension(fn)
                    Select Case Ext.ToUpper
                        Case ".bmp".ToUpper, _
                            ".jpg".ToUpper, _
                            ".png".ToUpper, _
                            ".gif".ToUpper
                            arr_fn_num += 1
                            ReDim Preserve arr_fn(arr_fn_num)
                            arr_fn(arr_fn_num) = fn
                    End Select
                End If
            Next

            If arr_fn_num = -1 Then
                MessageBox.Show("没有图片文件" & vbNewLine & "图片文件类型: bmp  jpg  png  gif")
                Return False
            End If
            Dim Pic_pathfilename As String = ""
            Pic_pathfilename = arr_fn(0)
            Return Pic_pathfilename
        Catch ex As Exception
            MessageBox.Show("从复制文件导入失败!" & vbNewLine & ex.Message)
        End Try
        Return ""
    End Function


    Private Sub add_from_fn(ByVal Pic_pathfilename As String)

        If Pic_pathfilename = "" Then Exit Sub
        If System.IO.File.Exists(Pic_pathfilename) = False Then Exit Sub


            picnum += 1

            ' Picture number is type, document number, formatted time and the millisecond padded
            ' to four digits, so millisecond 7 adds "0007"; uniqueness depends on the clock moving
            ' between adds.
            Dim _pic_bh As String = _ywlx & _djbh & Now.ToString(OC_format_DateTime) & Now.Millisecond.ToString("0000")
            Dim _pic_mc As String = System.IO.Path.GetFileName(Pic_pathfilename)


            Dim t_UC_ywdj_picfn As New UC_ywdj_picfn
            t_UC_ywdj_picfn.Dock = DockStyle.Left
            t_UC_ywdj_picfn.initval(picnum, _pic_bh, _pic_mc, Pic_pathfilename)

            ' picnum has already advanced, so when the insert fails that index stays unused and
            ' the tile is never stored or shown.
            If Me.Work_db_flag Then
                '入库操作 
                If add_simp_pic_to_db_from_UC_ywdj_picfn(_ywlx, _djbh, t_UC_ywdj_picfn) = False Then
                    Exit Sub
                End If
            End If

            ReDim Preserve piclist(picnum)
            piclist(picnum) = t_UC_ywdj_picfn

            Me.Controls.Add(t_UC_ywdj_picfn)
            ' The handler finds the tile through the button's parents, so each tile must be added
            ' before its close button can be used.
            AddHandler piclist(picnum).btncls.Click, AddressOf btncls_Click
    End Sub

    Private Sub load_allpicfn_from_djbh()

            ' Both keys are needed to find rows; with either empty no tiles are loaded.
            If _ywlx = "" Or _djbh = "" Then Exit Sub


            Dim DR As System.Data.OleDb.OleDbDataReader = Nothing
            Try
                ' Single quotes are doubled to keep the values inside the SQL literals; ordering
                ' by id keeps the tiles in insertion order.
                CNmain.RunSql("select 图片编号,名称 from 单据图片 where 业务类型='" & _ywlx.Replace("'", "''") & "' and 单据编号='" & _djbh.Replace("'", "''") & "' order by id", DR)
                While DR.Read

                    picnum += 1

                    Dim _pic_bh As String = DR("图片编号")
                    Dim _pic_mc As String = DR("名称")

                    Dim t_UC_ywdj_picfn As New UC_ywdj_picfn
                    t_UC_ywdj_picfn.Dock = DockStyle.Left
                    t_UC_ywdj_picfn.initval(picnum, _pic_bh, _pic_mc, "")

                    ReDim Preserve piclist(picnum)
                    piclist(picnum) = t_UC_ywdj_picfn

                    Me.Controls.Add(t_UC_ywdj_picfn)
                    AddHandler piclist(picnum).btncls.Click, AddressOf btncls_Click
                End While
            Catch ex As Exception

            Finally
                If DR IsNot Nothing Then DR.Close()
            End Try
    End Sub

    Private Sub btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ct As New Control
        ct = CType(sender, Button)
        ' The tile is the button's grandparent, so the button must sit inside a container inside
        ' the tile.
        Dim t_UC_ywdj_picfn As UC_ywdj_picfn = ct.Parent.Parent
        Dim t_arrid As Integer = t_UC_ywdj_picfn._arrid
        If Me.Work_db_flag Then
            If del_simp_pic_to_db(_ywlx, _djbh, t_UC_ywdj_picfn._pic_bh) = False Then Exit Sub
        End If

        Me.Controls.Remove(t_UC_ywdj_picfn)
        t_UC_ywdj_picfn.Dispose()
        ' The slot is cleared rather than compacted so other tiles' _arrid values keep pointing at
        ' their own slots.
        piclist(t_arrid) = Nothing
    End Sub

    ''' <summary>
    ''' Counts only non-Nothing slots, so removed tiles and cleared lower slots are excluded.
    ''' </summary>
    Public Function get_pic_num() As Integer
        If IsNothing(piclist) Then
            Return 0
        End If
        Dim arr_id As Integer = 0
        For i As Integer = 0 To piclist.GetUpperBound(0) Step 1
            If Not IsNothing(piclist(i)) Then
                arr_id += 1
            End If
        Next
        Return arr_id
    End Function


End Class
