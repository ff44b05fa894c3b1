' Upgrades a main database in place so it holds the rows, permissions and table that other code
' expects. Must_Update runs check-then-change steps against one MyDB, reusing a single data reader
' that is closed before each new query. Each insert is guarded by a lookup, so a repeated run adds
' no duplicate settlement methods or version table. Any exception skips the remaining steps and is
' shown in a message box, and Finally closes the reader.
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Module Mdl_软件更新
    Private SQLstr As Text.StringBuilder
    Public Sub Must_Update(Optional ByRef UpDB As MyDB = Nothing)
        Dim DBDR As OleDb.OleDbDataReader = Nothing
        Dim Ar_Sort As Integer = 0, Ar_栏目s() As String = Nothing, Ar_权限s() As String = Nothing
        Try
            ' Passing nothing upgrades CNmain, and because UpDB is ByRef the caller's variable is
            ' set to CNmain as well.
            If UpDB Is Nothing Then UpDB = CNmain
            If Not IsNothing(DBDR) Then DBDR.Close()
            UpDB.RunSql("select 名称 from 结算方式 where 名称='微信'", DBDR)

            ' No rows means this settlement method is absent, so it is added with order 4 and
            ' amount 0; the next two names follow the same pattern.
            If Not DBDR.HasRows Then
                SQLstr = New System.Text.StringBuilder
                SQLstr.Append("insert into [结算方式] (顺序,名称,金额) values (4,'微信',0)")
                UpDB.RunSql(SQLstr.ToString())
            End If
            If Not IsNothing(DBDR) Then DBDR.Close()
            UpDB.RunSql("select 名称 from 结算方式 where 名称='支付宝'", DBDR)
            If Not DBDR.HasRows Then
                SQLstr = New System.Text.StringBuilder
                SQLstr.Append("insert into [结算方式] (顺序,名称,金额) values (4,'支付宝',0)")
                UpDB.RunSql(SQLstr.ToString())
            End If
            If Not IsNothing(DBDR) Then DBDR.Close()
            UpDB.RunSql("select 名称 from 结算方式 where 名称='微信代金券'", DBDR)
            If Not DBDR.HasRows Then
                SQLstr = New System.Text.StringBuilder
                SQLstr.Append("insert into [结算方式] (顺序,名称,金额) values (4,'微信代金券',0)")
                UpDB.RunSql(SQLstr.ToString())
            End If

            If Not IsNothing(DBDR) Then DBDR.Close()
            UpDB.RunSql("select 名称,权限 from 员工用户组 ", DBDR)
            Do While DBDR.Read()
                Dim str_name As String, str_权限 As String
                str_name = OC_DbFiledVal_Ret_StrVal(DBDR("名称"))
                str_权限 = OC_DbFiledVal_Ret_StrVal(DBDR("权限"))
                ' Permissions are colon-delimited markers; these two are stripped from every
                ' group, e.g. ":a::所有仓库:" becomes ":a:".
                str_权限 = str_权限.Replace(":所有仓库:", "")
                str_权限 = str_权限.Replace(":所有门店:", "")

                UpDB.RunSql("update 员工用户组 set 权限='" & str_权限.Replace("'", "''") & "' where 名称='" & str_name.Replace("'", "''") & "'")
            Loop

            If Not IsNothing(DBDR) Then DBDR.Close()
            UpDB.RunSql("select 名称,权限 from 员工用户组 where 权限 like '%:库存转仓_存为正式单:%'", DBDR)
            ' Starting at -1 makes the For loop below run zero times when no group matches.
            Ar_Sort = -1
            Ar_栏目s = Nothing : Ar_权限s = Nothing
            Do While DBDR.Read()
                Ar_Sort = Ar_Sort + 1
                ReDim Preserve Ar_栏目s(Ar_Sort)
                ReDim Preserve Ar_权限s(Ar_Sort)

                Ar_栏目s(Ar_Sort) = DBDR("名称")
                Ar_权限s(Ar_Sort) = DBDR("权限")
            Loop
            For Item_i As Integer = 0 To Ar_Sort
                Ar_权限s(Item_i) = Ar_权限s(Item_i).Replace(":库存转仓_存为正式单:", "")
                ' The removed marker is replaced by two finer markers appended at the end of the
                ' string.
                Ar_权限s(Item_i) += ":库存转仓_存为正式单_待收接状态::库存转仓_存为正式单_已接收状态:"

                ' Single quotes are doubled so names and permissions stay valid SQL literals.
                UpDB.RunSql("update 员工用户组 set 权限='" & Ar_权限s(Item_i).Replace("'", "''") & "' where 名称='" & Ar_栏目s(Item_i).Replace("'", "''") & "'")
            Next

            If Not IsNothing(DBDR) Then DBDR.Close()
            If Not UpDB.DB_Table_Check_exist("版本表") Then
                Dim Ar_栏目() As String, Ar_类型() As String, Ar_Sort_int As Integer = 0
                Ar_Sort_int = 0
                Ar_Sort_int += 1 : ReDim Preserve Ar_栏目(Ar_Sort_int) : ReDim Preserve Ar_类型(Ar_Sort_int)
                Ar_栏目(Ar_Sort_int) = "版本号" : Ar_类型(Ar_Sort_int) = "nvarchar(255) NULL"
                Ar_Sort_int += 1 : ReDim Preserve Ar_栏目(Ar_Sort_int) : ReDim Preserve Ar_类型(Ar_Sort_int)
                Ar_栏目(Ar_Sort_int) = "备注" : Ar_类型(Ar_Sort_int) = "nvarchar(255) NULL"
                ' Columns sit in slots 1 and 2, and slot 0 carries their count, here "2".
                Ar_栏目(0) = Ar_Sort_int.ToString
                UpDB.DB_Table_add("版本表", Ar_栏目, Ar_类型)
                ' Seeds one blank row so the new version table is not empty.
                UpDB.RunSql("insert into 版本表 (版本号,备注) values ('','')")

            End If
            If Not IsNothing(DBDR) Then DBDR.Close()
            UpDB.RunSql("select top 1 * from 结算方式  where 名称='会员积分'", DBDR)
            If Not DBDR.HasRows Then
                ' Member points take order 5, after the three order-4 methods.
                UpDB.RunSql("insert into  结算方式(顺序,名称,金额) values (5,'会员积分',0)")
            End If
            If Not IsNothing(DBDR) Then DBDR.Close()
        Catch ex As Exception
            MessageBox.Show("升级主数据库失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(DBDR) Then DBDR.Close()
        End Try
    End Sub

End Module
