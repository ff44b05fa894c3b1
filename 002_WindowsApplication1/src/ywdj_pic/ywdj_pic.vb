' Stores and loads pictures attached to business documents in the 单据图片 table through OleDb.
' Pictures are read back by picture number as a MemoryStream and shown in a PictureBox.
' UC_ywdj_pic_list is filled, shown or hidden, and cleared through thin wrappers. Saving rewrites
' a document's whole picture set in one transaction, while single pictures can be inserted from a
' UC_ywdj_picfn or deleted one at a time. Failures are shown in a message box and reported through
' the Boolean or Nothing result instead of being thrown.
Option Compare Text
Imports System.IO
Imports System.Data.OleDb

Namespace ywdj_pic
Module ywdj_pic

    ''' <summary>
    ''' 读取图片信息并显示
    ''' </summary>
    ''' <param name="pic_bh">图片编号</param>
    ''' <param name="Pic">图片控件</param>
    Public Function Read_And_DISP_From_db(ByVal pic_bh As String, ByRef Pic As PictureBox) As Boolean
        Try
            ' The old image is cleared first, so a missing picture or a failed read leaves the box
            ' empty rather than showing the previous document's picture.
            Pic.Image = Nothing
            Dim img As MemoryStream = Read_MemoryStream_From_db(pic_bh)
            ' Nothing comes back for an empty number, for no matching row, or after a read error
            ' the callee already reported, and all three still return True; True here only means
            ' no exception was raised.
            If Not IsNothing(img) Then
                Pic.Image = New Bitmap(img)
                img.Dispose()
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("读取商品图片失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 从数据库里读取数据
    ''' </summary>
    Public Function Read_MemoryStream_From_db(ByVal pic_bh As String) As MemoryStream
        ' An empty picture number returns Nothing without querying the database.
        If pic_bh = "" Then Return Nothing
        Dim rd As OleDbDataReader = Nothing
        Try
            ' Single quotes are doubled so the number stays inside the SQL literal; RunSql hands
            ' the open reader back through rd.
            CNmain.RunSql("select * from [单据图片] where   图片编号='" & pic_bh.Replace("'", "''") & "'", rd)
            If Not rd.HasRows Then Return Nothing
            ' Only one row is read, so if several rows share a picture number, the others are
            ' ignored.
            rd.Read()
            Dim Fileobj As Byte() = rd.Item("图片")
            ' The stream wraps the byte array read from the row and belongs to the caller, which
            ' disposes it after use.
            Dim mstream As New MemoryStream(Fileobj)
            Return mstream
        Catch ex As Exception
            MessageBox.Show("读取商品图片失败！" & vbCrLf & ex.Message)
            Return Nothing
        Finally
            ' This also runs on the early Return Nothing path; the stream keeps its own reference
            ' to the bytes, so it stays readable after the reader closes.
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Function

    ''' <summary>
    ''' 加载业务单据相关图片数据
    ''' </summary>
    Public Sub load_ywdj_pic(ByVal ywlx As String, ByVal djbh As String, ByRef uc As UC_ywdj_pic_list)
        uc.initval(ywlx, djbh)

        ' The control hides itself when it holds no pictures, so documents without pictures leave
        ' no empty list on screen.
        If uc.get_pic_num = 0 Then
            uc.Visible = False
        Else
            uc.Visible = True
        End If
    End Sub
    Public Sub set_djbh(ByVal djbh As String, ByRef uc As UC_ywdj_pic_list)
        uc.setdjbh(djbh)
    End Sub
    Public Sub cls(ByVal ywlx As String, ByVal djbh As String, ByRef uc As UC_ywdj_pic_list)
        ' The control is re-keyed to the given business type and document number before its
        ' contents are cleared.
        uc.initval(ywlx, djbh)
        uc.cls()
    End Sub
    ''' <summary>
    ''' 保存
    ''' </summary>
    Public Function ywdj_save(ByVal ywlx As String, ByVal djbh As String, ByVal uc As UC_ywdj_pic_list) As Boolean
        ' A missing key or control counts as nothing to save and reports success, so callers do
        ' not treat it as a failed save.
        If ywlx = "" Or djbh = "" Or IsNothing(uc) Then Return True

        Dim mycmd As New OleDbCommand

        Dim cn As New OleDbConnection(CNmain.ConnString)
        Dim ds As OleDbDataReader = Nothing
        Dim tr As OleDbTransaction = Nothing
        Try
            cn.Open()
            tr = cn.BeginTransaction

            mycmd = New OleDbCommand
            mycmd.Connection = cn
            mycmd.Transaction = tr
            mycmd.CommandType = CommandType.Text
            ' Access needs the DELETE * FROM form, other engines get plain DELETE FROM; comparing
            ' upper-cased strings makes the type check ignore case. The two ? markers are bound in
            ' the order the parameters are added: business type, then document number.
            mycmd.CommandText = "delete  " & IIf(LOC_Str_DbType.ToUpper = "access".ToUpper, "*", "") & " from [单据图片] where 业务类型=? and 单据编号 =?"
            mycmd.Parameters.Add("?", OleDbType.VarChar).Value = ywlx
            mycmd.Parameters.Add("?", OleDbType.VarChar).Value = djbh
            ' Saving replaces the whole set: all stored pictures of this document are deleted,
            ' then every picture still in the control is inserted. All of it is one transaction,
            ' so a failed insert restores the pictures stored before.
            mycmd.ExecuteNonQuery()
            mycmd = Nothing


            With uc
                ' With no picture array, only the delete is committed, so the document ends with
                ' no stored pictures.
                If IsNothing(.piclist) Then tr.Commit() : Return True

                Dim cnt As Integer = -1
                For i As Integer = 0 To .piclist.GetUpperBound(0)
                    ' Empty slots and slots without image data are skipped; since the old rows
                    ' were deleted, those pictures are no longer stored after the save.
                    If IsNothing(.piclist(i)) Then Continue For
                    If IsNothing(.piclist(i).memoryStream) Then Continue For

                    cnt += 1
                    Dim Fileobj As Byte() = .piclist(i).memoryStream.ToArray
                    mycmd = New OleDbCommand
                    mycmd.Connection = cn
                    mycmd.Transaction = tr
                    mycmd.CommandType = CommandType.Text
                    Select Case LOC_Str_DbType
                        Case "access"
                            ' OleDb binds parameters by position even when named markers are used,
                            ' so the Add calls must follow the column order.
                            mycmd.CommandText = "INSERT INTO 单据图片 (业务类型,单据编号,图片编号,名称,图片) VALUES (@ywlx,@djbh,@pic_bh,@name,@img)"
                            mycmd.Parameters.Add("@ywlx", OleDbType.Char).Value = ywlx
                            mycmd.Parameters.Add("@djbh", OleDbType.Char).Value = djbh
                            mycmd.Parameters.Add("@pic_bh", OleDbType.Char).Value = .piclist(i)._pic_bh
                            mycmd.Parameters.Add("@name", OleDbType.Char).Value = .piclist(i)._name
                            mycmd.Parameters.Add("@img", OleDbType.Binary).Value = Fileobj
                        Case Else
                            mycmd.CommandText = "INSERT INTO 单据图片 (业务类型,单据编号,图片编号,名称,图片) VALUES (?,?,?,?,?)"
                            mycmd.Parameters.Add("?", OleDbType.VarChar).Value = ywlx
                            mycmd.Parameters.Add("?", OleDbType.VarChar).Value = djbh
                            mycmd.Parameters.Add("?", OleDbType.VarChar).Value = .piclist(i)._pic_bh
                            mycmd.Parameters.Add("?", OleDbType.VarChar).Value = .piclist(i)._name
                            mycmd.Parameters.Add("?", OleDbType.Binary).Value = Fileobj
                    End Select

                    mycmd.ExecuteNonQuery()


                    mycmd = Nothing
                Next
            End With

            tr.Commit()
            Return True

        Catch ex As Exception
            ' Rolling back undoes both the delete and any inserts already made, leaving the
            ' previously stored pictures intact.
            If Not IsNothing(tr) Then tr.Rollback()
            MessageBox.Show("保存图片失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(ds) Then ds.Close()
            ' The connection is closed on every path, including the early return after the commit
            ' at the top of the With block.
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Close()
        End Try
    End Function


    Public Function del_simp_pic_to_db(ByVal ywlx As String, ByVal djbh As String, ByVal pic_bh As String) As Boolean
        ' If any of the three keys is empty, nothing is deleted and the call reports success.
        If ywlx = "" Or djbh = "" Or pic_bh = "" Then Return True
        Try
            ' Quotes in each key are doubled so they stay inside the SQL literals; every row
            ' matching all three keys is removed.
            CNmain.RunSql("delete * from 单据图片 where 业务类型='" & ywlx.Replace("'", "''") & "' and 单据编号='" & djbh.Replace("'", "''") & "' and 图片编号='" & pic_bh.Replace("'", "''") & "'")
            Return True
        Catch ex As Exception
            MessageBox.Show("删除图片失败！" & vbCrLf & ex.Message)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' 从UC_ywdj_picfn获取纯图片信息，并保存到数据库
    ''' </summary>
    Public Function add_simp_pic_to_db_from_UC_ywdj_picfn(ByVal ywlx As String, ByVal djbh As String, ByVal ucpicfn As UC_ywdj_picfn) As Boolean
        ' A missing key or control means there is nothing to add, and the call returns success.
        If ywlx = "" Or djbh = "" Or IsNothing(ucpicfn) Then Return True

        Dim mycmd As New OleDbCommand

        Dim cn As New OleDbConnection(CNmain.ConnString)
        Dim ds As OleDbDataReader = Nothing
        Try
            cn.Open()
            With ucpicfn
                ' These early returns happen after the connection is opened, and Finally still
                ' closes it. A picture lacking a name, a number or image data is skipped as a
                ' success.
                If ._name = "" Or ._pic_bh = "" Then Return True
                If IsNothing(.memoryStream) Then Return True
                Dim Fileobj As Byte() = .memoryStream.ToArray
                mycmd = New OleDbCommand
                mycmd.Connection = cn
                mycmd.CommandType = CommandType.Text
                Select Case LOC_Str_DbType
                    Case "access"
                        mycmd.CommandText = "INSERT INTO 单据图片 (业务类型,单据编号,图片编号,名称,图片) VALUES (@ywlx,@djbh,@pic_bh,@name,@img)"
                        mycmd.Parameters.Add("@ywlx", OleDbType.Char).Value = ywlx
                        mycmd.Parameters.Add("@djbh", OleDbType.Char).Value = djbh
                        mycmd.Parameters.Add("@pic_bh", OleDbType.Char).Value = ._pic_bh
                        mycmd.Parameters.Add("@name", OleDbType.Char).Value = ._name
                        mycmd.Parameters.Add("@img", OleDbType.Binary).Value = Fileobj
                    Case Else
                        mycmd.CommandText = "INSERT INTO 单据图片 (业务类型,单据编号,图片编号,名称,图片) VALUES (?,?,?,?,?)"
                        mycmd.Parameters.Add("?", OleDbType.VarChar).Value = ywlx
                        mycmd.Parameters.Add("?", OleDbType.VarChar).Value = djbh
                        mycmd.Parameters.Add("?", OleDbType.VarChar).Value = ._pic_bh
                        mycmd.Parameters.Add("?", OleDbType.VarChar).Value = ._name
                        mycmd.Parameters.Add("?", OleDbType.Binary).Value = Fileobj
                End Select

                ' This single insert runs without a transaction; a failure leaves no partial row
                ' to undo.
                mycmd.ExecuteNonQuery()


                mycmd = Nothing
            End With
            Return True

        Catch ex As Exception
            MessageBox.Show("保存图片失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(ds) Then ds.Close()
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Close()
        End Try
    End Function

End Module
End Namespace
