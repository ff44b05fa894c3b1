Option Compare Text

Namespace MyProg
Partial Module Mdl_公共子程序

    '''<summary>
    '''在主数据库上执行带参数(?)的查询，返回结果表；失败时提示并返回空表
    '''</summary>
    Public Function Get_CNmain_Dt(ByVal Sql As String, ByVal ParamArray Vals() As Object) As DataTable
        ' The table is created before the Try, so a failed query still returns an empty table and
        ' never Nothing.
        Dim Ret As New DataTable
        Dim Cn As OleDb.OleDbConnection = Nothing
        Try
            CNmain.Get_Oledb(Cn)
            Dim Cmd As New OleDb.OleDbCommand(Sql, Cn)
            For Each V As Object In Vals
                ' OleDb binds parameters by position, not by name, so Vals must follow the order
                ' of the ? marks in Sql.
                Cmd.Parameters.AddWithValue("?", V)
            Next
            Ret.Load(Cmd.ExecuteReader())
        Catch ex As Exception
            MsgBox("读取数据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        Return Ret
    End Function

End Module
End Namespace
