' Reads and writes single name/value settings in the 新系统信息 table through CNsys, doubling single
' quotes before building the SQL text. Errors are shown in a message box.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FastReport
Imports System.Text

Partial Module Mdl_读系统表

    Public Function Read_gsxx_simp_para(ByVal Para_name As String) As String

        Dim rs As OleDbDataReader = Nothing

        Dim SQLstr As String

        Try

            SQLstr = "select 参数名,值 from 新系统信息 where 参数名='" & Replace(Para_name, "'", "''") & "'"

            CNsys.RunSql(SQLstr, rs)

            ' A missing parameter and an empty 值 both come back as "".
            If rs.HasRows = False Then
                Return ""
            End If

            rs.Read()

            ' Only the first matching row is read.
            Return rs("值")

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Return ""
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Function

    Public Function write_gsxx_simp_para(ByVal Para_name As String, ByVal Para_Val As String) As Boolean

        Dim ocmd As New OleDbCommand

        Try

            ' SQLstr is not declared in this function, so the StringBuilder it holds is shared
            ' with any other code that uses it.
            SQLstr = New StringBuilder

            SQLstr.Append("update  [新系统信息] set 值 = '").Append(Replace(Para_Val, "'", "''")).Append("' where 参数名='").Append(Replace(Para_name, "'", "''")).Append("'")

            Dim i As Integer

            CNsys.RunSql(SQLstr.ToString, i)

            ' When the update leaves i below 1, the parameter row is treated as absent and is
            ' inserted instead.
            If i < 1 Then

                SQLstr = New StringBuilder

                SQLstr.Append("insert into  [新系统信息] (参数名,值) values ('").Append(Replace(Para_name, "'", "''")).Append("','").Append(Replace(Para_Val, "'", "''")).Append("')")

                CNsys.RunSql(SQLstr.ToString)

            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Return False
        End Try

    End Function

End Module
