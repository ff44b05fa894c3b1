Option Compare Text

Namespace MyProg
Partial Module Mdl_公共子程序

    '''<summary>
    '''取汉字的拼音首字母(GB2312一级汉字)，字母、数字原样(大写)保留，其它字符略去
    '''</summary>
    Public Function Get_Py(ByVal Str As String) As String
        '各声母在GB2312中的起始区位码(无 I、U、V)
        Dim Py_Start() As Integer = {45217, 45253, 45761, 46318, 46826, 47010, 47297, 47614, 48119, 49062, 49324, 49896, 50371, 50614, 50622, 50906, 51387, 51446, 52218, 52698, 52980, 53689, 54481}
        ' Letter i belongs to Py_Start(i). Leaving out I, U and V gives both sequences 23 entries.
        Dim Py_Letter As String = "ABCDEFGHJKLMNOPQRSTWXYZ"
        Dim Gb As System.Text.Encoding = System.Text.Encoding.GetEncoding(936)
        Dim Ret As New System.Text.StringBuilder
        If Str Is Nothing Then Return ""
        For Each C As Char In Str
            ' ASCII characters skip the GB lookup. Only letters and digits are kept, upper-cased.
            If AscW(C) < 128 Then
                If Char.IsLetterOrDigit(C) Then Ret.Append(Char.ToUpper(C))
                Continue For
            End If
            Dim B() As Byte = Gb.GetBytes(C.ToString)
            If B.Length <> 2 Then Continue For
            ' The two bytes form one number, high byte first, which is compared with the start
            ' codes.
            Dim Code As Integer = CInt(B(0)) * 256 + B(1)
            If Code < Py_Start(0) Or Code > 55289 Then Continue For
            ' Scanning from the last start downward picks the highest start not above Code. For
            ' example, Code equal to Py_Start(1) appends "B".
            For i As Integer = Py_Start.Length - 1 To 0 Step -1
                If Code >= Py_Start(i) Then
                    Ret.Append(Py_Letter(i))
                    Exit For
                End If
            Next
        Next
        Return Ret.ToString
    End Function

    '''<summary>
    '''计算录入的算式(如 "12*3+4")，返回结果的文本；不能计算则原样返回
    '''</summary>
    Public Function CmpGs(ByVal Gs As String) As String
        Try
            Dim Val As Object = New DataTable().Compute(Gs, "")
            ' A numeric result goes through Decimal, so "12*3+4" gives "40". Text that cannot be
            ' evaluated is returned unchanged.
            If IsNumeric(Val) Then Return CDec(Val).ToString
            Return Gs
        Catch ex As Exception
            Return Gs
        End Try
    End Function

End Module
End Namespace
