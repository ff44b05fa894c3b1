' Loads and saves the settings of one rental user group, which table 租借用户组 stores as one row per
' setting with the columns 名称 (group name), 参数 (setting name) and 值 (value). Zjusergroup_read
' resets the public zjusergroup structure to built-in defaults, then overwrites each field that
' has a matching row. zjusergroup_write deletes the group named in zjusergroup.mc and inserts all
' sixteen settings again. A caller reads a group, edits zjusergroup and writes it back, and both
' methods show errors in a message box and return False instead of throwing.
Option Compare Text
Imports WindowsApplication1.MyProg
Public Class Class_zj

    ''' <summary>
    ''' Holds the group name in mc plus one field per setting row; each Book_/Qk_ pair stores the
    ''' same setting for the 书籍 and 期刊 rows of the table.
    ''' </summary>
    Public Structure _Zj_UserGroup
        Public mc As String
        Public Book_default_jy_day As Integer
        Public Qk_default_jy_day As Integer
        Public Book_default_day_Zj As Decimal
        Public Qk_default_day_Zj As Decimal
        Public Book_Not_default_day_Zj_ZK As Decimal
        Public Qk_Not_default_day_Zj_ZK As Decimal
        Public Book_Max_Jy_SL As Long
        Public Qk_Max_Jy_SL As Long
        Public Total_Jy_SL As Long
        Public Book_Over_Day_fkje As Decimal
        Public Qk_Over_Day_fkje As Decimal
        Public Hy_valid_day As Long
        Public Allow_XJ_times As Long
        Public Hy_Min_knye As Decimal
        Public Book_lost_Dj_pc_bs As Decimal
        Public Qk_lost_Dj_pc_bs As Decimal
    End Structure


    ''' <summary>
    ''' The state both methods share: Zjusergroup_read fills it and zjusergroup_write saves it, and
    ''' write refuses to run while its mc is empty.
    ''' </summary>
    Public zjusergroup As _Zj_UserGroup  '租借用户组

    ''' <summary>
    ''' Sets the defaults for any setting the table lacks, so a group with only a 会员有效期 row still
    ''' gets 15 loan days and a limit of 3; it runs at the start of every read so that values from
    ''' an earlier group never carry over.
    ''' </summary>
    Private Sub init_zjusergroup()
        zjusergroup.mc = ""
        zjusergroup.Book_default_jy_day = 15
        zjusergroup.Qk_default_jy_day = 15
        zjusergroup.Book_default_day_Zj = 0
        zjusergroup.Qk_default_day_Zj = 0
        zjusergroup.Book_Not_default_day_Zj_ZK = 100
        zjusergroup.Qk_Not_default_day_Zj_ZK = 100

        zjusergroup.Book_Max_Jy_SL = 3
        zjusergroup.Qk_Max_Jy_SL = 3
        zjusergroup.Total_Jy_SL = 3
        zjusergroup.Book_Over_Day_fkje = 0
        zjusergroup.Qk_Over_Day_fkje = 0
        zjusergroup.Hy_valid_day = 365
        zjusergroup.Allow_XJ_times = 3
        zjusergroup.Hy_Min_knye = 0
        zjusergroup.Book_lost_Dj_pc_bs = 1
        zjusergroup.Qk_lost_Dj_pc_bs = 1
    End Sub

    Public Function Zjusergroup_read(ByVal mc As String) As Boolean
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            ' The reset comes before the empty-name check, so even a False return leaves
            ' zjusergroup at its defaults with mc empty.
            Call init_zjusergroup()
            If mc = "" Then Return False

            Dim ret As IDataReader = dr
            ' Quotes in the name are doubled to keep the SQL literal intact; ret is handed to
            ' RunSql and the reader is then taken back from it into dr.
            CNmain.RunSql("select * from 租借用户组  where 名称='" & mc.Replace("'", "''") & "'", ret)
            dr = ret
            ' With no rows the group is unknown: False is returned with mc still empty, so a
            ' following write does nothing.
            If dr.HasRows = False Then Return False
            zjusergroup.mc = mc
            Dim A As String
            While dr.Read()
                A = dr.Item("参数").ToString
                ' Only parameter names that exactly match the strings zjusergroup_write inserts
                ' are applied; any other name matches no Case and is ignored, and if one parameter
                ' has two rows, the last one read wins.
                Select Case A
                    Case "书籍默认借阅天数"
                        zjusergroup.Book_default_jy_day = OC_DbFiledVal_Ret_LongVal(dr.Item("值"))
                    Case "期刊默认借阅天数"
                        zjusergroup.Qk_default_jy_day = OC_DbFiledVal_Ret_LongVal(dr.Item("值"))
                    Case "书籍默认日租金"
                        zjusergroup.Book_default_day_Zj = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "期刊默认日租金"
                        zjusergroup.Qk_default_day_Zj = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "书籍非默认日租金折扣"
                        zjusergroup.Book_Not_default_day_Zj_ZK = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "期刊非默认日租金折扣"
                        zjusergroup.Qk_Not_default_day_Zj_ZK = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "书籍最多可借数量"
                        zjusergroup.Book_Max_Jy_SL = OC_DbFiledVal_Ret_LongVal(dr.Item("值"))
                    Case "期刊最多可借数量"
                        zjusergroup.Qk_Max_Jy_SL = OC_DbFiledVal_Ret_LongVal(dr.Item("值"))
                    Case "合计可外借总数量"
                        zjusergroup.Total_Jy_SL = OC_DbFiledVal_Ret_LongVal(dr.Item("值"))
                    Case "归还书籍每过期一天罚款"
                        zjusergroup.Book_Over_Day_fkje = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "归还期刊每过期一天罚款"
                        zjusergroup.Qk_Over_Day_fkje = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "会员有效期"
                        zjusergroup.Hy_valid_day = OC_DbFiledVal_Ret_LongVal(dr.Item("值"))
                    Case "可续借次数"
                        zjusergroup.Allow_XJ_times = OC_DbFiledVal_Ret_LongVal(dr.Item("值"))
                    Case "会员可出借最低余额限制"
                        zjusergroup.Hy_Min_knye = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "书籍丢失按原价倍数赔偿"
                        zjusergroup.Book_lost_Dj_pc_bs = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))
                    Case "期刊丢失按原价倍数赔偿"
                        zjusergroup.Qk_lost_Dj_pc_bs = OC_DbFiledVal_Ret_DecimalVal(dr.Item("值"))

                End Select
            End While
            Return True
        Catch ex As Exception
            MsgBox("读取 租借设置 失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' Runs on every exit, including the early Returns, so the reader is closed even when
            ' no rows matched.
            If Not IsNothing(dr) Then dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Replaces the group's rows with the current contents of zjusergroup, which needs mc to be
    ''' set, normally by a successful Zjusergroup_read.
    ''' </summary>
    Public Function zjusergroup_write() As Boolean
        Dim group_mc As String

        Try
            If zjusergroup.mc = "" Then Return False
            group_mc = zjusergroup.mc.Replace("'", "''")

            ' Deleting first keeps the inserts below from creating duplicate parameters for the
            ' group; each statement runs on its own, so if one throws, only the rows written
            ' before it remain and False is returned.
            CNmain.RunSql("delete * from 租借用户组  where 名称='" & group_mc & "'")

            ' Values are stored as text through ToString, and the OC_DbFiledVal_Ret_ helpers turn
            ' them back into numbers on read.
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','书籍默认借阅天数','" & zjusergroup.Book_default_jy_day.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','期刊默认借阅天数','" & zjusergroup.Qk_default_jy_day.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','书籍默认日租金','" & zjusergroup.Book_default_day_Zj.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','期刊默认日租金','" & zjusergroup.Qk_default_day_Zj.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','书籍非默认日租金折扣','" & zjusergroup.Book_Not_default_day_Zj_ZK.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','期刊非默认日租金折扣','" & zjusergroup.Qk_Not_default_day_Zj_ZK.ToString & "')")

            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','书籍最多可借数量','" & zjusergroup.Book_Max_Jy_SL.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','期刊最多可借数量','" & zjusergroup.Qk_Max_Jy_SL.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','合计可外借总数量','" & zjusergroup.Total_Jy_SL.ToString & "')")

            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','归还书籍每过期一天罚款','" & zjusergroup.Book_Over_Day_fkje.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','归还期刊每过期一天罚款','" & zjusergroup.Qk_Over_Day_fkje.ToString & "')")

            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','会员有效期','" & zjusergroup.Hy_valid_day.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','可续借次数','" & zjusergroup.Allow_XJ_times.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','会员可出借最低余额限制','" & zjusergroup.Hy_Min_knye.ToString & "')")

            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','书籍丢失按原价倍数赔偿','" & zjusergroup.Book_lost_Dj_pc_bs.ToString & "')")
            CNmain.RunSql("insert into 租借用户组 (名称,参数,值) values ('" & group_mc & "','期刊丢失按原价倍数赔偿','" & zjusergroup.Qk_lost_Dj_pc_bs.ToString & "')")

            Return True
        Catch ex As Exception
            MsgBox("保存 租借设置 失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function


End Class
