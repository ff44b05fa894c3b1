' Looks up a store's 编号 in 门店信息 by exact name, returning an empty string when none matches.
Option Compare Text

Imports System.Data.OleDb

Partial Module Mdl_读系统表


    Public Function Read_StoreBh_Form_StoreName(ByVal StoreName As String) As String

        Dim RS As OleDbDataReader = Nothing
        Try

            ' Single quotes are doubled so a name containing one stays a single SQL literal.
            CNmain.RunSql("select 编号 from 门店信息 where 名称='" & Replace(StoreName, "'", "''") & "'", RS)
            If RS.HasRows Then
                ' Only the first matching row is used.
                RS.Read()
                Return MyProg.OC_DbFiledVal_Ret_StrVal(RS("编号"))
            Else
                Return ""
            End If

        Catch ex As Exception
            Throw
        Finally
            ' RS starts as Nothing, so it is checked before closing.
            If Not IsNothing(RS) Then
                RS.Close()
            End If
        End Try

    End Function


End Module
