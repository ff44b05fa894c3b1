' Keeps the mini-program settings from three database tables in module-level variables and moves
' them between those variables and the tables through CNmain.RunSql. Callers either fill a shared
' variable and call a save or add method, or call a read method and then use the shared variable.
' Merchant entries live in sjxx. Login accounts live in Wxxcx_khgys_info_simp (one record to
' write) and Wxxcx_khgys_info_arr (records read). Member settings live in Wxxcx_hy_info_simp.
' Merchant entries and member settings are saved by deleting the whole table and inserting fresh
' rows, while an account is changed by deleting its row and inserting the replacement; failures
' are shown in a message box and returned as False or zero.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Module mdl_wxxcx_khgys

    ''' <summary>
    ''' The single account record that KhGys_Info_Add inserts and KhGys_Info_chg writes as the
    ''' replacement; the caller fills it before either call.
    ''' </summary>
    Public Wxxcx_khgys_info_simp As _wxxcx_khgys_info
    ''' <summary>
    ''' Filled by KhGys_Info_read with one element per row read; it keeps its previous contents when
    ''' a read finds no rows.
    ''' </summary>
    Public Wxxcx_khgys_info_arr() As _wxxcx_khgys_info
    Public Wxxcx_hy_info_simp As _wxxcx_hy_info
    ''' <summary>
    ''' Shared by every method here, and each one rebuilds it from the start. That matters because
    ''' calls nest and overwrite it: is_Exist_zh runs inside KhGys_Info_Add, and the read, delete
    ''' and add all run inside KhGys_Info_chg.
    ''' </summary>
    Private SqlStr As String = ""

    ''' <summary>
    ''' Six merchant entries, indexes 0 to 5, where each index equals the entry's 序号.
    ''' </summary>
    Public sjxx() As mdl_wxxcx_khgys._sjxx

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; for example ab'c
    ''' becomes ab''c, and Nothing becomes an empty literal.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub sjxx_init()
        ' An upper bound of 5 gives six elements and discards anything read before.
        ReDim sjxx(5)
        For i As Integer = 0 To 5
            sjxx(i).xh = i
            sjxx(i).title = ""
            sjxx(i).val = ""
        Next
    End Sub
    Public Function sjxx_read() As Boolean
        Dim K_dtr As OleDbDataReader = Nothing
        Try
            Call sjxx_init()
            SqlStr = "select * from [微信小程序商家信息]  order by 序号"
            CNmain.RunSql(SqlStr.ToString, K_dtr)

            Do While K_dtr.Read
                ' Each row is stored at the index given by its 序号, so a row with 序号 3 fills
                ' sjxx(3). Indexes with no row keep their blank defaults, and a repeated 序号 keeps
                ' the later row. A 序号 outside 0 to 5 throws, which the Catch reports as a failed
                ' read, with the earlier rows already stored.
                sjxx(OC_DbFiledVal_Ret_IntegetVal(K_dtr("序号"))).xh = OC_DbFiledVal_Ret_IntegetVal(K_dtr("序号"))
                sjxx(OC_DbFiledVal_Ret_IntegetVal(K_dtr("序号"))).title = OC_DbFiledVal_Ret_StrVal(K_dtr("标题"))
                sjxx(OC_DbFiledVal_Ret_IntegetVal(K_dtr("序号"))).val = OC_DbFiledVal_Ret_StrVal(K_dtr("内容"))
            Loop
            Return True
        Catch ex As Exception
            MsgBox("读取商家小程序的商家信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(K_dtr) = False Then K_dtr.Close()
        End Try

    End Function
   
    Public Function sjxx_save() As Boolean

        Try
            ' Replaces the whole table: every row is deleted, then one row is inserted per element
            ' of sjxx. So sjxx must already be sized, normally by sjxx_read; if it is Nothing,
            ' GetUpperBound throws after the delete has run.
            SqlStr = "delete * from [微信小程序商家信息]   "
            CNmain.RunSql(SqlStr.ToString)
            For i As Integer = 0 To sjxx.GetUpperBound(0)
                SqlStr = "insert into 微信小程序商家信息 (序号,标题,内容) values (" & _
                         sjxx(i).xh.ToString & "," & _
                         "'" & SqlText(sjxx(i).title) & "'," & _
                         "'" & SqlText(sjxx(i).val) & "'" & _
                         ")"
                CNmain.RunSql(SqlStr)
            Next
            Return True
        Catch ex As Exception
            MsgBox("保存商家小程序的商家信息失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the name is already taken anywhere it would clash. That covers a login in
    ''' the account table, a staff number that OC_Get_Ygname_From_Gh resolves to a name, or a card
    ''' number Class_hy knows. The staff and card checks run only when the login table has no match,
    ''' and each shows its own message first.
    ''' </summary>
    Public Function is_Exist_zh(zh As String) As Boolean
        Dim K_dtr As OleDbDataReader = Nothing
        Try
            SqlStr = "select 帐号 from [微信小程序客户供应商登录] where [帐号]='" & SqlText(zh) & "'"
            CNmain.RunSql(SqlStr.ToString, K_dtr)

            If K_dtr.HasRows = False Then
                Dim yg_name As String = mdl_相关函数_员工.OC_Get_Ygname_From_Gh(zh)
                If yg_name <> "" Then
                    MessageBox.Show("员工信息里有重名的帐号,请检查!")
                    Return True
                End If

                Dim cdbhy As New Class_hy
                If cdbhy.is_Exist_hykh(zh) = True Then
                    MessageBox.Show("会员信息里有重名的卡号,请检查!")
                    Return True
                End If

                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("检测帐号是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' After an error the message is shown and False is returned, the same result as a free
            ' account.
            Return False
        Finally
            If IsNothing(K_dtr) = False Then K_dtr.Close()
        End Try

    End Function
    ''' <summary>
    ''' Inserts Wxxcx_khgys_info_simp, so the caller fills it first. A duplicate account is refused
    ''' before any SQL runs, unless Check_Zh is False. Prompt_Flag controls only the success message;
    ''' failure messages always show.
    ''' </summary>
    Public Function KhGys_Info_Add(Prompt_Flag As Boolean, Optional Check_Zh As Boolean = True) As Boolean
        '检测登录帐号是否存在

        If Check_Zh = True AndAlso is_Exist_zh(Wxxcx_khgys_info_simp.zh) = True Then
            MsgBox("登录帐号:" & Wxxcx_khgys_info_simp.zh & " 已存在，增加失败！", MsgBoxStyle.Information)
            Return False
        End If

        Try
            ' Seventeen columns, listed in the same order as the values appended below.
            SqlStr = "insert into [微信小程序客户供应商登录] (帐号,密码,呢称,停用,帐号永久有效,帐号有效时间起始,帐号有效时间终止,身份类型"
            SqlStr = SqlStr & ",单位编号,单位名称,客户允许查看批销单,客户查看历史单据天数,客户允许录入批销单"
            SqlStr = SqlStr & ",批销商品类型,批销商品,供应商允许查看项目,供应商统计销售天数"
            SqlStr = SqlStr & ") Values ("
            SqlStr = SqlStr & "'" & SqlText(Wxxcx_khgys_info_simp.zh) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.pwd) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.nc) & "'"
            ' Booleans are appended unquoted, so VB's string conversion puts the words True or
            ' False into the SQL.
            SqlStr = SqlStr & "," & Wxxcx_khgys_info_simp.Stop_Flag
            SqlStr = SqlStr & "," & Wxxcx_khgys_info_simp.Yxq_Flag
            ' Dates are quoted after VB's default Date-to-String conversion, which follows the
            ' current culture's format.
            SqlStr = SqlStr & ",'" & Wxxcx_khgys_info_simp.yxq_start & "'"
            SqlStr = SqlStr & ",'" & Wxxcx_khgys_info_simp.yxq_end & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.zhtype) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.dwbh) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.dwmc) & "'"
            SqlStr = SqlStr & "," & Wxxcx_khgys_info_simp.kh_look_pfdj_flag
            SqlStr = SqlStr & "," & Wxxcx_khgys_info_simp.kh_look_pfdj_days
            SqlStr = SqlStr & "," & Wxxcx_khgys_info_simp.kh_newadd_pfdj_flag
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.kh_pfdj_select_sptype) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.kh_pfdj_select_sp) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_khgys_info_simp.gys_look_sp_items) & "'"
            SqlStr = SqlStr & "," & Wxxcx_khgys_info_simp.gys_salenum_days

            SqlStr = SqlStr & ")"
            CNmain.RunSql(SqlStr.ToString)
            If Prompt_Flag = True Then MsgBox("增加成功！", MsgBoxStyle.Information)
            Return True
        Catch ex As Exception
            MsgBox("增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' One row of the account login table, with fields in the order KhGys_Info_Add writes them and
    ''' KhGys_Info_read reads them.
    ''' </summary>
    Public Structure _wxxcx_khgys_info
        ' 1.基本信息
        Public zh As String
        Public pwd As String
        Public nc As String
        Public Stop_Flag As Boolean
        ''' <summary>
        ''' Stored in 帐号永久有效, with yxq_start and yxq_end in the two 帐号有效时间 columns.
        ''' </summary>
        Public Yxq_Flag As Boolean
        Public yxq_start As Date
        Public yxq_end As Date
        Public zhtype As String
        Public dwbh As String
        Public dwmc As String
        ' 3.客户设置
        Public kh_look_pfdj_flag As Boolean
        ''' <summary>
        ''' Read and written as is, with no range check, unlike gys_salenum_days.
        ''' </summary>
        Public kh_look_pfdj_days As Integer
        Public kh_newadd_pfdj_flag As Boolean
        Public kh_pfdj_select_sptype As String
        Public kh_pfdj_select_sp As String
        ' 4.供应商设置
        Public gys_look_sp_items As String
        Public gys_salenum_days As Integer

    End Structure

    ''' <summary>
    ''' The member login settings, held as one row that Hy_Info_Save writes whole and Hy_Info_read
    ''' loads.
    ''' </summary>
    Public Structure _wxxcx_hy_info
        ' 1.基本信息
        Public hy_enter_all As String
        Public hy_enter_type As String
        Public Stop_Flag As Boolean
        Public Yxq_Flag As Boolean
        Public yxq_start As Date
        Public yxq_end As Date
        ' 3.会员设置
        Public hy_look_daynum As Integer
        Public hy_look_sp_flag As Boolean
        Public hy_look_lsj_flag As Boolean
        Public hy_look_xfjr_flag As Boolean
        ''' <summary>
        ''' Kept as a Boolean but read from its column as an integer, where any nonzero value counts
        ''' as True.
        ''' </summary>
        Public hy_look_yechgjr_flag As Boolean
        Public hy_look_jfchgjr_flag As Boolean
        Public look_select_sptype As String
        Public look_select_sp As String

    End Structure

    ''' <summary>
    ''' Returns how many rows were loaded into Wxxcx_khgys_info_arr: every account sorted by name
    ''' when zh is empty, otherwise only the matching one. Both no match and an error give 0.
    ''' </summary>
    Public Function KhGys_Info_read(zh As String) As Integer
        Dim n1 As Integer = -1
        Dim K_dtr As OleDbDataReader = Nothing
        Try
            SqlStr = "select * from  [微信小程序客户供应商登录]"
            If zh <> "" Then SqlStr = SqlStr & " where 帐号='" & SqlText(zh) & "'"
            SqlStr = SqlStr & " order by 帐号"
            CNmain.RunSql(SqlStr, K_dtr)

            Do While K_dtr.Read
                n1 = n1 + 1
                ' Each row grows the array by one, so after the loop its length equals the
                ' returned count. With zero rows no ReDim runs and the array is left untouched.
                ReDim Preserve Wxxcx_khgys_info_arr(n1)
                With Wxxcx_khgys_info_arr(n1)
                    ' 1.基本信息
                    .zh = OC_DbFiledVal_Ret_StrVal(K_dtr("帐号"))
                    .pwd = OC_DbFiledVal_Ret_StrVal(K_dtr("密码"))
                    .nc = OC_DbFiledVal_Ret_StrVal(K_dtr("呢称"))
                    .Stop_Flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("停用"))
                    .Yxq_Flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("帐号永久有效"))
                    ' The date is formatted with OC_format_DateTime and converted back to Date on
                    ' assignment, so the field holds only what that format keeps.
                    .yxq_start = OC_DbFiledVal_Ret_DateVal(K_dtr("帐号有效时间起始")).ToString(OC_format_DateTime)
                    .yxq_end = OC_DbFiledVal_Ret_DateVal(K_dtr("帐号有效时间终止")).ToString(OC_format_DateTime)
                    .zhtype = OC_DbFiledVal_Ret_StrVal(K_dtr("身份类型"))
                    .dwbh = OC_DbFiledVal_Ret_StrVal(K_dtr("单位编号"))
                    .dwmc = OC_DbFiledVal_Ret_StrVal(K_dtr("单位名称"))
                    ' 3.客户基础设置
                    .kh_look_pfdj_flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("客户允许查看批销单"))
                    .kh_look_pfdj_days = OC_DbFiledVal_Ret_IntegetVal(K_dtr("客户查看历史单据天数"))
                    .kh_newadd_pfdj_flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("客户允许录入批销单"))
                    .kh_pfdj_select_sptype = OC_DbFiledVal_Ret_StrVal(K_dtr("批销商品类型"))
                    .kh_pfdj_select_sp = OC_DbFiledVal_Ret_StrVal(K_dtr("批销商品"))
                    '  4.供应商基础设置
                    .gys_look_sp_items = OC_DbFiledVal_Ret_StrVal(K_dtr("供应商允许查看项目"))
                    .gys_salenum_days = OC_DbFiledVal_Ret_IntegetVal(K_dtr("供应商统计销售天数"))
                    ' Values outside 1 to 1000 fall back to 7: a stored 0 or 1500 becomes 7, while
                    ' 30 stays 30.
                    If .gys_salenum_days < 1 Or .gys_salenum_days > 1000 Then .gys_salenum_days = 7

                End With

            Loop
            Return n1 + 1
        Catch ex As Exception
            MsgBox("读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(K_dtr) = False Then K_dtr.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns True even when no row matched, since only an exception makes it fail.
    ''' </summary>
    Public Function KhGys_Info_del(zh As String) As Boolean
        Try
            SqlStr = "delete * from 微信小程序客户供应商登录  where 帐号='" & SqlText(zh) & "'"
            CNmain.RunSql(SqlStr)
            Return True
        Catch ex As Exception
            MessageBox.Show("删除帐号:" & zh & " 失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces account sou_zh with the record in Wxxcx_khgys_info_simp, and an empty sou_zh is
    ''' refused. A rename is checked against existing names first. Both sides are upper-cased, so a
    ''' change of letter case alone skips that check.
    ''' </summary>
    Public Function KhGys_Info_chg(sou_zh As String) As Boolean
        If sou_zh = "" Then Return False
        If sou_zh.ToUpper <> Wxxcx_khgys_info_simp.zh.ToUpper Then
            If is_Exist_zh(Wxxcx_khgys_info_simp.zh) = True Then
                MessageBox.Show("帐号:" & Wxxcx_khgys_info_simp.zh & " 已存在，更新失败！")
                Return False
            End If
        End If

        ' These copies are needed because KhGys_Info_read overwrites Wxxcx_khgys_info_arr, and a
        ' failed insert needs the old row back.
        Dim new_info As _wxxcx_khgys_info = Wxxcx_khgys_info_simp
        Dim old_arr() As _wxxcx_khgys_info = Wxxcx_khgys_info_arr
        Dim has_old As Boolean = (KhGys_Info_read(sou_zh) > 0)
        Dim old_info As _wxxcx_khgys_info = Nothing
        If has_old Then old_info = Wxxcx_khgys_info_arr(0)
        ' Puts back the array the caller had before the read replaced it.
        Wxxcx_khgys_info_arr = old_arr
        ' If the delete fails, nothing has changed yet.
        If KhGys_Info_del(sou_zh) = False Then Return False
        ' The name check stays on, so staff numbers and member cards are checked even for an
        ' unchanged name. The old login row is already gone, so the login table itself no longer
        ' matches it.
        If KhGys_Info_Add(False) = True Then Return True
        ' The insert failed, so the original row is written back. The name check is skipped, as it
        ' may be what refused the insert (a member card or staff number added since).
        If has_old Then
            Wxxcx_khgys_info_simp = old_info
            KhGys_Info_Add(False, False)
            ' Restores the caller's edited record after the old row is written back.
            Wxxcx_khgys_info_simp = new_info
        End If
        Return False
    End Function


    ''' <summary>
    ''' Resets Wxxcx_hy_info_simp to defaults first, so an empty table leaves default values,
    ''' including 0 days rather than 100. Each row overwrites the last, so the final row wins. The
    ''' count n + 1 becomes the Boolean result: True for one or more rows, False for none.
    ''' </summary>
    Public Function Hy_Info_read() As Boolean
        Dim n As Integer = -1
        Dim K_dtr As OleDbDataReader = Nothing
        Try
            Wxxcx_hy_info_simp = Nothing
            SqlStr = "insert into [微信小程序会员登录] (hy_enter_all,会员类别,停用,帐号永久有效,帐号有效时间起始,帐号有效时间终止"
            SqlStr = SqlStr & ",报表天数,查看店内商品,查看商品零售价,查看消费记录,查看余额变化记录,查看积分变化记录,查看商品类型,查看商品"

            SqlStr = "select * from  [微信小程序会员登录]"
            CNmain.RunSql(SqlStr, K_dtr)
            Do While K_dtr.Read
                n = n + 1
                Wxxcx_hy_info_simp.hy_enter_all = OC_DbFiledVal_Ret_StrVal(K_dtr("hy_enter_all"))
                Wxxcx_hy_info_simp.hy_enter_type = OC_DbFiledVal_Ret_StrVal(K_dtr("会员类别"))
                Wxxcx_hy_info_simp.Stop_Flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("停用"))
                Wxxcx_hy_info_simp.Yxq_Flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("帐号永久有效"))
                Wxxcx_hy_info_simp.yxq_start = OC_DbFiledVal_Ret_DateVal(K_dtr("帐号有效时间起始")).ToString(OC_format_DateTime)
                Wxxcx_hy_info_simp.yxq_end = OC_DbFiledVal_Ret_DateVal(K_dtr("帐号有效时间终止")).ToString(OC_format_DateTime)
                Wxxcx_hy_info_simp.hy_look_daynum = OC_DbFiledVal_Ret_IntegetVal(K_dtr("报表天数"))
                Wxxcx_hy_info_simp.hy_look_sp_flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("查看店内商品"))
                Wxxcx_hy_info_simp.hy_look_lsj_flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("查看商品零售价"))
                Wxxcx_hy_info_simp.hy_look_xfjr_flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("查看消费记录"))
                Wxxcx_hy_info_simp.hy_look_yechgjr_flag = OC_DbFiledVal_Ret_IntegetVal(K_dtr("查看余额变化记录")) <> 0
                Wxxcx_hy_info_simp.hy_look_jfchgjr_flag = OC_DbFiledVal_Ret_BooleanVal(K_dtr("查看积分变化记录"))
                Wxxcx_hy_info_simp.look_select_sptype = OC_DbFiledVal_Ret_StrVal(K_dtr("查看商品类型"))
                Wxxcx_hy_info_simp.look_select_sp = OC_DbFiledVal_Ret_StrVal(K_dtr("查看商品"))
                ' Zero or less becomes 100: 0 or -5 gives 100, while 30 stays 30.
                If Wxxcx_hy_info_simp.hy_look_daynum <= 0 Then Wxxcx_hy_info_simp.hy_look_daynum = 100

            Loop
            Return n + 1
        Catch ex As Exception
            MsgBox("读取失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' An error also gives False, the same result as an empty table.
            Return False
        Finally
            If IsNothing(K_dtr) = False Then K_dtr.Close()
        End Try

    End Function
    ''' <summary>
    ''' Keeps the table to one row: Hy_Info_del removes every row, then the current record is
    ''' inserted. The delete's result is not checked, so a failed delete shows its own message and
    ''' the insert still runs.
    ''' </summary>
    Public Function Hy_Info_Save(Prompt_Flag As Boolean) As Boolean

        Try
            Call Hy_Info_del()
            ' The fallback is applied to the shared record itself, so after saving 0 days the
            ' caller's record holds 100.
            If Wxxcx_hy_info_simp.hy_look_daynum <= 0 Then Wxxcx_hy_info_simp.hy_look_daynum = 100
            ' Fourteen columns, listed in the same order as the values appended below.
            SqlStr = "insert into [微信小程序会员登录] (hy_enter_all,会员类别,停用,帐号永久有效,帐号有效时间起始,帐号有效时间终止"
            SqlStr = SqlStr & ",报表天数,查看店内商品,查看商品零售价,查看消费记录,查看余额变化记录,查看积分变化记录,查看商品类型,查看商品"
            SqlStr = SqlStr & ") Values ("
            SqlStr = SqlStr & "'" & SqlText(Wxxcx_hy_info_simp.hy_enter_all) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_hy_info_simp.hy_enter_type) & "'"
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.Stop_Flag
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.Yxq_Flag

            SqlStr = SqlStr & ",'" & Wxxcx_hy_info_simp.yxq_start & "'"
            SqlStr = SqlStr & ",'" & Wxxcx_hy_info_simp.yxq_end & "'"
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.hy_look_daynum
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.hy_look_sp_flag
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.hy_look_lsj_flag
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.hy_look_xfjr_flag
            ' Written as True or False, while Hy_Info_read reads this column as an integer and
            ' treats nonzero as True.
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.hy_look_yechgjr_flag
            SqlStr = SqlStr & "," & Wxxcx_hy_info_simp.hy_look_jfchgjr_flag
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_hy_info_simp.look_select_sptype) & "'"
            SqlStr = SqlStr & ",'" & SqlText(Wxxcx_hy_info_simp.look_select_sp) & "'"

            SqlStr = SqlStr & ")"

            CNmain.RunSql(SqlStr.ToString)
            If Prompt_Flag = True Then MsgBox("增加成功！", MsgBoxStyle.Information)
            Return True
        Catch ex As Exception
            MsgBox("增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Removes every row of the member table; Hy_Info_Save calls it before inserting.
    ''' </summary>
    Public Function Hy_Info_del() As Boolean
        Try
            SqlStr = "delete * from 微信小程序会员登录   "
            CNmain.RunSql(SqlStr)
            Return True
        Catch ex As Exception
            MessageBox.Show("删除失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' One merchant entry: xh is both its slot in sjxx and its 序号, while title and val come from 标题
    ''' and 内容.
    ''' </summary>
    Public Structure _sjxx
        Public xh As Integer
        Public title As String
        Public val As String
    End Structure
End Module
