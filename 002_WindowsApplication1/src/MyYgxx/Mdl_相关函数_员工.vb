Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg

Namespace MyYgxx
''' <summary>
''' 员工的权限、密码与姓名。员工信息里存工号、密码、用户组和门店仓库权限(":所有仓库::仓库[操作]:"这样的串),
''' 员工新用户组里每个用户组的每个权限占一行。当前登录员工的权限在登录时读进 OC_Curr_Gh_Qx。
''' </summary>
Module Mdl_相关函数_员工

    ''' <summary>
    ''' 按工号读员工信息的一行,没有时返回 Nothing。
    ''' </summary>
    Private Function Read_Yg_Row(ByVal Gh As String) As DataRow
        ' The connection comes from CNmain.Get_Oledb, and OleDb binds the single ? placeholder by
        ' position, so the parameter's name plays no part in the match.
        Dim cmd As New OleDbCommand
        Dim dt As New DataTable
        CNmain.Get_Oledb(cmd.Connection)
        cmd.CommandText = "select * from [员工信息] where [工号]=?"
        cmd.Parameters.Add("?", OleDbType.VarChar).Value = Gh
        Dim rd As OleDbDataReader = cmd.ExecuteReader()
        Try
            ' Loading into a DataTable lets the Finally close the reader even when Load throws,
            ' and the row handed back no longer depends on the reader.
            dt.Load(rd)
        Finally
            rd.Close()
        End Try
        ' When several rows share the work number, only the first is used by every caller in this
        ' module.
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' 用户组的权限,加上此工号的门店仓库权限(工号为空时只有用户组的权限)。没有时返回 Nothing。
    ''' </summary>
    Public Function Get_QX_From_usergroupName(ByVal UserGroupName As String, ByVal Gh As String) As String()
        ' Group entries are added first, then the store and warehouse entries, so callers search
        ' one flat array for both kinds.
        Dim qx As New List(Of String)
        Try
            Dim cmd As New OleDbCommand
            CNmain.Get_Oledb(cmd.Connection)
            cmd.CommandText = "select [权限] from [员工新用户组] where [名称]=?"
            cmd.Parameters.Add("?", OleDbType.VarChar).Value = UserGroupName
            Dim rd As OleDbDataReader = cmd.ExecuteReader()
            Try
                ' Each matching row of 员工新用户组 adds one permission string, so an unknown group adds
                ' nothing.
                Do While rd.Read
                    qx.Add(OC_DbFiledVal_Ret_StrVal(rd("权限")))
                Loop
            Finally
                rd.Close()
            End Try
            If Gh <> "" Then
                Dim r As DataRow = Read_Yg_Row(Gh)
                If r IsNot Nothing Then
                    ' Example: ":所有仓库::仓库[操作]:" splits on ':' into "", "所有仓库", "", "仓库[操作]", "",
                    ' and dropping the empty pieces leaves 2 entries.
                    For Each s As String In OC_DbFiledVal_Ret_StrVal(r("门店仓库权限")).Split(":"c)
                        If s <> "" Then qx.Add(s)
                    Next
                End If
            End If
        Catch ex As Exception
            ' After an error, the entries read before it are kept, so the result may hold the
            ' group's permissions without the store entries.
            MsgBox("读取用户组的权限出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        ' An empty list becomes Nothing rather than an empty array, and callers pass that on to
        ' Check_arr_samp_strval.
        If qx.Count = 0 Then Return Nothing
        Return qx.ToArray
    End Function

    ''' <summary>
    ''' 检查权限。Gh 为空时查当前登录的员工,否则查这个工号的员工(无效的员工没有权限)。
    ''' 没有权限且 Prompt_Flag 为 True 时提示。
    ''' </summary>
    Public Function OC_Check_Ygqx(ByVal Qx As String, Optional ByVal Prompt_Flag As Boolean = True, Optional ByVal Gh As String = "") As Boolean
        ' With no work number, the permissions cached at login are used and the database is not
        ' read.
        Dim Qx_arr() As String = OC_Curr_Gh_Qx
        If Gh <> "" Then
            ' Clearing first means a missing, invalid or unreadable employee ends with no
            ' permissions, not with those of the logged-in employee.
            Qx_arr = Nothing
            Try
                Dim r As DataRow = Read_Yg_Row(Gh)
                ' 有效 is read as a number, and any non-zero value counts as valid.
                If r IsNot Nothing AndAlso OC_DbFiledVal_Ret_DecimalVal(r("有效")) <> 0 Then
                    Qx_arr = Get_QX_From_usergroupName(OC_DbFiledVal_Ret_StrVal(r("用户组")), Gh)
                End If
            Catch ex As Exception
                MsgBox("读取员工权限出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
        If Check_arr_samp_strval(Qx_arr, Qx) Then Return True
        If Prompt_Flag Then
            MessageBox.Show("您没有【" & Qx & "】的权限！", "权限", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Return False
    End Function

    ''' <summary>
    ''' 检查工号的密码,不对时提示并返回 False。
    ''' </summary>
    Public Function OC_Check_Ygpass(ByVal Pass As String, ByVal Gh As String) As Boolean
        Dim r As DataRow = Nothing
        Try
            ' A read error returns False after its own message, so the two messages below appear
            ' only for a missing work number or a wrong password.
            r = Read_Yg_Row(Gh)
        Catch ex As Exception
            MsgBox("读取员工信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
        If r Is Nothing Then
            MessageBox.Show("工号不存在，请重新选择！")
            Return False
        End If
        If OC_DbFiledVal_Ret_StrVal(r("密码")) <> Pass Then
            MessageBox.Show("密码错误，请重新录入！")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 工号对应的姓名,工号不存在时返回空串。
    ''' </summary>
    Public Function OC_Get_Ygname_From_Gh(ByVal Gh As Object) As String
        Try
            ' Gh is an Object, so it is converted with OC_DbFiledVal_Ret_StrVal before the lookup.
            Dim r As DataRow = Read_Yg_Row(OC_DbFiledVal_Ret_StrVal(Gh))
            If r Is Nothing Then Return ""
            Return OC_DbFiledVal_Ret_StrVal(r("姓名"))
        Catch ex As Exception
            ' Any error gives the same empty string as an unknown work number, and no message is
            ' shown.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' 除此工号外还有【管理员】用户组的员工时返回 True。
    ''' </summary>
    Public Function Check_Admin_Gh_Exist(ByVal Gh As String) As Boolean
        Try
            Dim cmd As New OleDbCommand
            CNmain.Get_Oledb(cmd.Connection)
            ' The group name 管理员 is matched by the database, and rows with this work number are
            ' left out, so only other administrators count.
            cmd.CommandText = "select [工号] from [员工信息] where [用户组]='管理员' and [工号]<>?"
            cmd.Parameters.Add("?", OleDbType.VarChar).Value = Gh
            Dim rd As OleDbDataReader = cmd.ExecuteReader()
            Try
                ' HasRows answers without reading a row, and its value is taken before the Finally
                ' closes the reader.
                Return rd.HasRows
            Finally
                rd.Close()
            End Try
        Catch ex As Exception
            MsgBox("读取员工信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' A failed read answers False, the same answer as when no other administrator exists.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 可以查看这个门店(有"所有门店"或"门店[查看]"权限)的有效员工的工号,没有时返回 Nothing,
    ''' Prompt_Flag 为 True 时并提示。
    ''' </summary>
    Public Function Get_all_StoreName_Look_yg_arr(ByVal StoreName As String, ByVal Prompt_Flag As Boolean) As String()
        Dim gh As New List(Of String)
        Dim R As OleDbDataReader = Nothing
        Try
            ' The rows are copied into yg and the reader closed before the loop, so no reader
            ' stays open while Get_QX_From_usergroupName runs its own queries for each employee.
            CNmain.RunSql("select [工号],[用户组] from [员工信息] where [有效]<>0 order by [工号]", R)
            Dim yg As New List(Of String())
            Do While R.Read
                yg.Add(New String() {OC_DbFiledVal_Ret_StrVal(R("工号")), OC_DbFiledVal_Ret_StrVal(R("用户组"))})
            Loop
            ' R is set to Nothing so that the Finally closes it only when an error came before
            ' this line.
            R.Close() : R = Nothing
            For Each y As String() In yg
                Dim qx() As String = Get_QX_From_usergroupName(y(1), y(0))
                ' Example: for StoreName "A", an employee qualifies with "所有门店" or "A[查看]" among
                ' the group entries or the store and warehouse entries.
                If Check_arr_samp_strval(qx, "所有门店") OrElse Check_arr_samp_strval(qx, StoreName & "[查看]") Then gh.Add(y(0))
            Next
        Catch ex As Exception
            MsgBox("读取员工信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(R) Then R.Close()
        End Try
        ' This is also reached after an error, so a failed read can show both its error message
        ' and this one before returning Nothing.
        If gh.Count = 0 Then
            If Prompt_Flag Then MessageBox.Show("没有可以查看门店【" & StoreName & "】的员工！")
            Return Nothing
        End If
        Return gh.ToArray
    End Function

End Module
End Namespace
