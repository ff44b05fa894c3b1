' Stores and reads single named values in the 新系统设置 table through CNmain, and loads the column
' layout (name, alignment, format, width) from the 表格格式 table through CNsys into shared arrays.
' The two parameter functions pair up: write_sysinfo_simp_para updates or inserts a row, and
' Read_sysinfo_simp_para returns its value. Option Compare Text makes the = and Select Case string
' tests below case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports System.Text
Imports System.Math
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Partial Module Mdl_读系统表

    ''' <summary>
    ''' 保存 简单参数 到 系统设置表
    ''' </summary>
    Public Function write_sysinfo_simp_para(ByVal Para_name As String, ByVal Para_Val As String) As Boolean
        Dim RecordsAffected As Integer
        Try
            SQLstr = New StringBuilder()
            ' Single quotes are doubled so values containing an apostrophe stay inside the SQL
            ' string literal.
            SQLstr.Append("update  [新系统设置] set 值 = '").Append(Replace(Para_Val, "'", "''")).Append("' where 参数名='").Append(Replace(Para_name, "'", "''")).Append("'")
            CNmain.RunSql(SQLstr.ToString, RecordsAffected)
            ' Zero affected rows means the name does not exist yet, so it is inserted instead;
            ' together this gives an update-or-insert.
            If RecordsAffected < 1 Then
                SQLstr = New StringBuilder()
                SQLstr.Append("insert into  [新系统设置] (参数名,值) values ('" & Replace(Para_name, "'", "''") & "','" & Replace(Para_Val, "'", "''") & "')")
                CNmain.RunSql(SQLstr.ToString)
            End If
            Return True
        Catch ex As Exception
            ' Errors are shown to the user and reported only through the False result.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 读取系统设置表简单参数
    ''' </summary>
    ''' <remarks>
    ''' <para>弹出固定信息标识：2009.10.22，参数名="提示"</para>
    ''' </remarks>
    Public Function Read_sysinfo_simp_para(ByVal Para_name As String) As String
        Dim ODR As OleDbDataReader = Nothing
        Try
            ' RunSql fills ODR; the Finally block closes it on every path, including the early
            ' returns.
            CNmain.RunSql("select 参数名,值 from 新系统设置 where 参数名='" & Replace(Para_name, "'", "''") & "'", ODR)
            If Not ODR.HasRows Then
                ' A missing parameter returns the same empty string as a parameter with an empty
                ' value, so callers cannot tell the two apart.
                Return ""
            End If
            ' For "提示", several rows may share the name; the first non-empty value wins, and if
            ' all are empty the loop ends and "" is returned.
            If Para_name = "提示" Then   ' 显然这个需求，还可以推广到其他待确认的提示，且只提示一次
                Do While ODR.Read
                    If OC_DbFiledVal_Ret_StrVal(ODR("值")) <> "" Then
                        Return OC_DbFiledVal_Ret_StrVal(ODR("值"))
                    End If
                Loop
            Else
                ' Any other name uses only the first matching row.
                ODR.Read()
                Return OC_DbFiledVal_Ret_StrVal(ODR("值"))
            End If
            Return ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(ODR) Then ODR.Close()
        End Try
    End Function

    ''' <summary>
    ''' 读取管理员设置的对齐
    ''' </summary>
    Public Sub Read_DGV_Alig_Format_Width()
        Dim ODR As OleDbDataReader = Nothing
        Try
            CNsys.RunSql("select * from 表格格式 ", ODR)
            ' The counter restarts at 0, so each call overwrites the arrays from the start; they
            ' must have room for every table row.
            ColName_num = 0
            While ODR.Read
                ColName(ColName_num) = OC_DbFiledVal_Ret_StrVal(ODR("名称"))
                ColName_Alig(ColName_num) = OC_DbFiledVal_Ret_StrVal(ODR("对齐"))
                ColName_format(ColName_num) = OC_DbFiledVal_Ret_StrVal(ODR("格式"))
                ColName_width(ColName_num) = OC_DbFiledVal_Ret_IntegetVal(ODR("列宽"))
                ' A stored constant name, for example "oc_format_num", is replaced by the value of
                ' the matching constant, here OC_format_Num; unmatched text is kept as written.
                Select Case ColName_format(ColName_num).ToUpper
                    Case "OC_format_ZK_Xsd_Per".ToUpper
                        ColName_format(ColName_num) = OC_format_ZK_Xsd_Per
                    Case "OC_format_ZK_Xsd".ToUpper
                        ColName_format(ColName_num) = OC_format_ZK_Xsd
                    Case "OC_format_Num".ToUpper
                        ColName_format(ColName_num) = OC_format_Num
                    Case "OC_format_Lsh".ToUpper
                        ColName_format(ColName_num) = OC_format_Lsh
                    Case "OC_format_DateTime".ToUpper
                        ColName_format(ColName_num) = OC_format_DateTime
                    Case "OC_format_Date".ToUpper
                        ColName_format(ColName_num) = OC_format_Date
                    Case "LOA_Str_dj_xsd".ToUpper
                        ColName_format(ColName_num) = LOA_Str_dj_xsd
                End Select
                ColName_num = ColName_num + 1
            End While
        Catch ex As Exception
            ' On failure the arrays keep the rows already read, and ColName_num counts them.
            MessageBox.Show("读取初始表格列宽定义出错！" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            If IsNothing(ODR) = False Then ODR.Close()
        End Try
    End Sub

End Module
