' Keeps an in-memory list of document lines whose discount was changed from its original value,
' keyed by business type, document number and bkid. The list is later written into the 异常结算单据
' table of the main database. insert adds, updates or drops an entry as discounts change, del
' drops one, savedb writes all entries, and cls empties the list; savedb does not clear it.
' check_djbh_is_ycjs_flag asks the table whether a document has any such record. Option Compare
' Text makes the key comparisons case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports System.Windows.Forms
Namespace abort_dj
Module Mdl_异常结算单据
    Public Structure _djinfo
        Public ywlx As String
        Public djbh As String
        Public bkid As Long
        Public souzk As Decimal
        Public newzk As Decimal
        Public remark As String
    End Structure

    ''' <summary>
    ''' Nothing, not an empty array, marks the empty list; each routine that reads it checks for
    ''' Nothing before calling GetUpperBound.
    ''' </summary>
    Public djinfo() As _djinfo = Nothing

    Public Sub cls()
        djinfo = Nothing
    End Sub

    ''' <summary>
    ''' 异常结算单据_去除
    ''' </summary>
    ''' <param name="ywlx"></param>
    ''' <param name="djbh"></param>
    ''' <param name="bkid"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function del(ByVal ywlx As String, ByVal djbh As String, ByVal bkid As Long) As Boolean

        Try
            Dim pos As Integer
            If IsNothing(djinfo) Then Return True
            pos = -1
            ' The scan does not stop at a match, so when keys are duplicated the last matching
            ' entry is removed.
            For i As Integer = 0 To djinfo.GetUpperBound(0)
                If ywlx = djinfo(i).ywlx And djbh = djinfo(i).djbh And bkid = djinfo(i).bkid Then
                    pos = i
                End If
            Next
            If pos = -1 Then Return True

            ' Removing the only entry restores Nothing instead of leaving a zero-length array.
            If djinfo.GetUpperBound(0) = 0 And pos = 0 Then
                djinfo = Nothing
                Return True
            End If
            Dim _newdjinfo() As _djinfo = Nothing
            ReDim _newdjinfo(djinfo.GetUpperBound(0) - 1)
            Dim _pos As Integer = -1
            ' Copies all other entries in order: with 3 entries and pos 1, the new array holds old
            ' entries 0 and 2.
            For i As Integer = 0 To djinfo.GetUpperBound(0)
                If i <> pos Then
                    _pos = _pos + 1
                    ReDim Preserve _newdjinfo(_pos)
                    _newdjinfo(_pos) = djinfo(i)
                End If
            Next
            djinfo = _newdjinfo
            Return True
        Catch ex As Exception
            MessageBox.Show("异常结算单据_去除失败!" & vbCrLf & ex.Message)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' 异常结算单据_记录
    ''' </summary>
    ''' <param name="ywlx"></param>
    ''' <param name="djbh"></param>
    ''' <param name="bkid"></param>
    ''' <param name="souzk"></param>
    ''' <param name="newzk"></param>
    ''' <remarks></remarks>
    Public Function insert(ByVal ywlx As String, ByVal djbh As String, ByVal bkid As Long, ByVal souzk As Decimal, ByVal newzk As Decimal, ByVal remark As String) As Boolean
        Try

            Dim pos As Integer = -1
            Dim _flag As Boolean
            ' An empty list always takes the first entry, even when souzk equals newzk.
            If IsNothing(djinfo) Then
                pos = 0
                ReDim Preserve djinfo(pos)
                With djinfo(pos)
                    .ywlx = ywlx
                    .djbh = djbh
                    .bkid = bkid
                    .souzk = souzk
                    .newzk = newzk
                    .remark = remark
                End With
                Return True
            End If

            _flag = False
            For i As Integer = 0 To djinfo.GetUpperBound(0)
                If ywlx = djinfo(i).ywlx And djbh = djinfo(i).djbh And bkid = djinfo(i).bkid Then
                    ' The incoming discount is compared with the stored original souzk, so
                    ' changing a discount back to its original removes the entry. The method
                    ' returns right after del, so the loop never runs on the shrunk array.
                    If djinfo(i).souzk = newzk Then
                        del(ywlx, djbh, bkid)
                        Return True
                    Else
                        ' Otherwise only the new discount and remark change, and the original
                        ' discount recorded first is kept. Example: a change from 0.9 to 0.8, then
                        ' to 0.85, leaves souzk 0.9 and newzk 0.85; a later change to 0.9 drops
                        ' the entry.
                        _flag = True
                        djinfo(i).newzk = newzk
                        djinfo(i).remark = remark
                    End If
                End If
            Next
            If _flag = False Then
                ' No key matched, so the entry is appended at the end.
                pos = djinfo.GetUpperBound(0) + 1
                ReDim Preserve djinfo(pos)
                With djinfo(pos)
                    .ywlx = ywlx
                    .djbh = djbh
                    .bkid = bkid
                    .souzk = souzk
                    .newzk = newzk
                    .remark = remark
                End With

            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("异常结算单据_记录失败!" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' 查看某个单据是异常结算单据
    ''' </summary>
    ''' <param name="ywlx"></param>
    ''' <param name="djbh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function check_djbh_is_ycjs_flag(ByVal ywlx As String, ByVal djbh As String) As Boolean
        Dim sqlstr As String = ""
        Dim dr As OleDbDataReader = Nothing
        Try
            sqlstr = "select top 1 单据编号 from 异常结算单据 " _
                     & " where 业务类型='" & Replace(ywlx, "'", "''") & "' and 单据编号='" & Replace(djbh, "'", "''") & "'"
            Mdl_数据库相关.CNmain.RunSql(sqlstr, dr)
            ' HasRows is read before Finally closes the reader; on any error the answer is False
            ' after a message.
            Return dr.HasRows

        Catch ex As Exception
            MessageBox.Show("检查单据是否异常结算失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try

    End Function

    ''' <summary>
    ''' 异常结算单据_保存
    ''' </summary>
    ''' <param name="djbh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function savedb(ByVal djbh As String) As Boolean
        Dim sqlstr As String = ""
        Try
            If IsNothing(djinfo) Then Return True
            For i As Integer = 0 To djinfo.GetUpperBound(0)
                ' An empty djbh keeps each entry's own number; a non-empty one is written for
                ' every entry.
                sqlstr = "insert into 异常结算单据 (业务类型,单据编号,bkid,原折扣,新折扣,事件说明) values ('" _
                         & Replace(djinfo(i).ywlx, "'", "''") & "','" _
                         & Replace(IIf(djbh = "", djinfo(i).djbh, djbh), "'", "''") & "'," _
                         & djinfo(i).bkid & "," _
                         & djinfo(i).souzk & "," _
                         & djinfo(i).newzk & ",'" _
                         & Replace(djinfo(i).remark, "'", "''") & "')"
                ' Rows are inserted one at a time, so a failure leaves the earlier rows in the
                ' table and returns False.
                Mdl_数据库相关.CNmain.RunSql(sqlstr)
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("异常结算单据_保存失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

End Module
End Namespace
