' Keeps one supplier record in the shared Gysxx structure and moves it between the 供应商信息 table,
' the supplier forms and mdb or Excel files. Gys_Read fills Gysxx from a row; Gys_Add, Gys_Chg and
' gys_Add_To_Out write Gysxx out, so callers fill or read Gysxx around those calls, and imports
' copy each buffered gysxx_From_In_Struct entry into Gysxx before adding it. Totals change through
' Gys_Je_Chg as deltas, and the balance 总金额-已付款-已预付-总去零 is derived wherever it is read. Most SQL
' is built in the shared SqlStr with text passed through SqlText, and Option Compare Text makes =
' and <> on strings ignore case.
Option Compare Text

Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyRunTimes
Public Class Class_GYS
    ''' <summary>
    ''' Scratch buffer shared by most methods: each one overwrites it with its own statement just
    ''' before running it, so any helper called between building and running a statement would
    ''' replace it; the shown methods call helpers such as Check_Exist_Gysbh before they start
    ''' building.
    ''' </summary>
    Private SqlStr As String = ""
    Private Dt As New DataTable
    Private N As Integer

    ''' <summary>
    ''' 字符串值在SQL语句的单引号内使用时，把单引号写成两个
    ''' </summary>
    Private Shared Function SqlText(ByVal s As String) As String
        ' A Nothing value becomes an empty string, so unset structure fields can be embedded
        ' without a separate check.
        If s Is Nothing Then Return ""
        ' Each single quote is doubled, so A'B becomes A''B and stays inside the quoted SQL
        ' literal.
        Return s.Replace("'", "''")
    End Function

#Region "供应商信息的增删改查、导入、导出"
    '供应商信息
    Public Structure _Gys
        ''' <summary>
        ''' The text fields are mapped to 供应商信息 columns by hand in Gys_Read, Gys_Add,
        ''' gys_Add_To_Out, Gys_Chg and both import readers, so a new field must be added to each of
        ''' those lists to round-trip.
        ''' </summary>
        Public gysbh As String        '编号
        Public gysmc As String        '名称
        Public Dh As String           '电话
        Public Sj As String           '手机
        Public Cz As String           '传真
        Public Email As String        'Email
        Public Http As String         '网址
        Public qq As String           'Qq
        Public Yb As String           '邮编
        Public Dz As String           '地址
        Public Khh0 As String         '开户行 1
        Public Khh1 As String         '开户行 2
        Public Khh2 As String         '开户行 3
        Public Khh3 As String         '开户行 4
        Public Zh0 As String          '帐号 1
        Public Zh1 As String          '帐号 2
        Public Zh2 As String          '帐号 3
        Public Zh3 As String          '帐号 4
        Public Sh As String           '税号
        ''' <summary>
        ''' Lsh starts at 1 in GYS_Init, and both insert statements store 1 whatever the structure
        ''' holds; Get_New_GysLsh and SetAndRet_New_GysLsh read and advance the stored column
        ''' directly.
        ''' </summary>
        Public Lsh As Integer         '流水号
        ''' <summary>
        ''' Use_flag is read from 使用, but both inserts write 0 and Gys_Chg does not write that
        ''' column.
        ''' </summary>
        Public Use_flag As Integer    '使用标记
        ''' <summary>
        ''' Fkqx goes into the SQL as a bare number, so it needs no quotes or escaping.
        ''' </summary>
        Public Fkqx As Integer        '付款期限
        Public Lb As String           '类别
        Public StoreName As String    '门店名称
        Public Bz As String           '备注
        Public Jsfs As String         '货款结算方式
        Public Fhfs As String         '发货方式
        Public Jyfw As String         '经营范围
        Public Xydj As String         '信用等级
        '以下5个字段不能直接输入
        Public Zje As Decimal                 '应付金额
        Public Zfk As Decimal                 '已付金额
        Public Zyuf As Decimal                '已预付金额
        ''' <summary>
        ''' Zyif has no column of its own; Gys_Read computes it as Zje - Zfk - Zyuf - Zql, e.g. 1000
        ''' - 300 - 200 - 50 = 450.
        ''' </summary>
        Public Zyif As Decimal                '应付剩余
        Public Zql As Decimal                 '累计去零
        ''' <summary>
        ''' Stop_Flag reaches SQL through CStr, which gives the text True or False, placed unquoted
        ''' in the statement.
        ''' </summary>
        Public Stop_Flag As Boolean
        '一个联系人数组
        Public Lxr() As _Lxh
    End Structure
    ''' <summary>
    ''' One contact person; GYS_Init sizes Lxr to four entries, while the readers and writers use
    ''' entries 0 to 2, matching the column groups 联系人1 to 联系人3.
    ''' </summary>
    Public Structure _Lxh
        Public Xm As String         '姓名
        Public Zw As String         '职务
        Public Dh As String         '电话
        Public Sj As String         '手机
        Public Qq As String         'Qq
        Public Email As String      'Email
    End Structure

    ''' <summary>
    ''' 供应商信息
    ''' </summary>
    ''' <remarks></remarks>
    Public Gysxx As _Gys

    ''' <summary>
    ''' 用于缓冲读自Excel文件的会员资料数组
    ''' </summary>
    ''' <remarks></remarks>
    Public gysxx_From_In_Struct() As _Gys

    ''' <summary>
    ''' Gysxx is prepared at construction with empty strings, a four-slot contact array and the
    ''' current store name, so a fresh instance has no Nothing text fields.
    ''' </summary>
    Public Sub New()
        GYS_Init(Gysxx)
    End Sub

    ''' <summary>
    ''' 供应商信息结构体初始化
    ''' </summary>
    ''' <param name="gysxx"></param>
    ''' <remarks></remarks>
    Public Sub GYS_Init(ByRef gysxx As _Gys)
        ' Works on the caller's structure through ByRef, which lets the import readers reset each
        ' new array slot in place as well as Gysxx.
        gysxx.gysbh = ""        '编号
        gysxx.gysmc = ""        '名称
        ' ReDim with upper bound 3 gives slots 0 to 3 and drops any previous contacts; the loop
        ' clears all four, while the database mapping uses slots 0 to 2.
        ReDim gysxx.Lxr(3)      '联系人信息数组
        For i = 0 To gysxx.Lxr.GetUpperBound(0)
            gysxx.Lxr(i).Xm = ""        '姓名
            gysxx.Lxr(i).Zw = ""        '职务
            gysxx.Lxr(i).Dh = ""        '电话
            gysxx.Lxr(i).Sj = ""        '手机
            gysxx.Lxr(i).Qq = ""        'Qq
            gysxx.Lxr(i).Email = ""     'Email
        Next
        gysxx.Dh = ""           '电话
        gysxx.Sj = ""           '手机
        gysxx.Cz = ""           '传真
        gysxx.Email = ""           'Email
        gysxx.Http = ""         '网址
        gysxx.qq = ""           'Qq
        gysxx.Yb = ""           '邮编
        gysxx.Dz = ""           '地址
        gysxx.Khh0 = ""         '开户行 1
        gysxx.Khh1 = ""         '开户行 2
        gysxx.Khh2 = ""         '开户行 3
        gysxx.Khh3 = ""         '开户行 4
        gysxx.Zh0 = ""          '帐号 1
        gysxx.Zh1 = ""          '帐号 2
        gysxx.Zh2 = ""          '帐号 3
        gysxx.Zh3 = ""          '帐号 4
        gysxx.Sh = ""           '税号
        ' New records start their running number at 1, the same value both insert statements
        ' store.
        gysxx.Lsh = 1           '流水号
        gysxx.Use_flag = 0      '使用标记
        gysxx.Fkqx = 0          '付款期限
        gysxx.Lb = ""           '类别
        ' Defaults to the current store name held in OC_Curr_StoreName; the file importers then
        ' override it with 所有门店.
        gysxx.StoreName = OC_Curr_StoreName    '门店名称
        gysxx.Bz = ""           '备注
        gysxx.Jsfs = ""         '货款结算方式
        gysxx.Fhfs = ""         '发货方式
        gysxx.Jyfw = ""         '经营范围
        gysxx.Xydj = ""         '信用等级

        gysxx.Zje = 0      '应付金额
        gysxx.Zfk = 0      '已付金额
        gysxx.Zyuf = 0     '已预付金额
        gysxx.Zyif = 0     '应付剩余
        gysxx.Zql = 0      '累计去零
        gysxx.Stop_Flag = False
    End Sub


    ''' <summary>
    ''' 读供应商信息到 供应商信息结构
    ''' </summary>
    ''' <param name="gysbh">供应商编号</param>
    ''' <param name="gysmc">供应商名称</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Read(ByVal gysbh As String, ByVal gysmc As String) As Boolean
        ' Only gysbh is cleared, so an empty number marks a failed read even when the False return
        ' is ignored; every other field keeps its previous value on failure.
        Gysxx.gysbh = ""   '判断是否读到信息的标记
        ' With neither key there is nothing to match, so the method returns before any query.
        If gysbh = "" And gysmc = "" Then Return False
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Try
            ' The number takes priority: when both keys are given the name is ignored, so a
            ' mismatched pair still reads the row for the number.
            If gysbh <> "" Then
                SqlStr = "select * from [供应商信息] where [供应商编号]='" & SqlText(gysbh) & "'"
            Else
                SqlStr = "select * from [供应商信息] where [供应商]='" & SqlText(gysmc) & "'"
            End If
            ' RunSql fills Tmp_DR; the Finally block closes it on every exit path, including the
            ' early Return False.
            CNmain.RunSql(SqlStr.ToString, Tmp_DR)


            If Not Tmp_DR.HasRows Then
                Return False
            End If
            ' Only the first row is read; when several rows share a name, the name lookup takes
            ' whichever row comes first.
            Tmp_DR.Read()
            Gysxx.gysbh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("供应商编号"))   '供应商编号
            Gysxx.gysmc = OC_DbFiledVal_Ret_StrVal(Tmp_DR("供应商"))   '供应商
            Gysxx.Dh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("电话"))    '电话
            Gysxx.Sj = OC_DbFiledVal_Ret_StrVal(Tmp_DR("手机"))        '手机
            Gysxx.Cz = OC_DbFiledVal_Ret_StrVal(Tmp_DR("传真"))        '传真
            Gysxx.Email = OC_DbFiledVal_Ret_StrVal(Tmp_DR("email"))    'Email
            Gysxx.Http = OC_DbFiledVal_Ret_StrVal(Tmp_DR("http"))      '网址
            Gysxx.qq = OC_DbFiledVal_Ret_StrVal(Tmp_DR("qq"))  'Qq
            Gysxx.Yb = OC_DbFiledVal_Ret_StrVal(Tmp_DR("邮编"))    '邮编
            Gysxx.Dz = OC_DbFiledVal_Ret_StrVal(Tmp_DR("地址"))       '地址
            Gysxx.Khh0 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行1"))   '开户行1
            Gysxx.Khh1 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行2"))   '开户行2
            Gysxx.Khh2 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行3"))   '开户行3
            Gysxx.Khh3 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行4"))   '开户行4
            Gysxx.Zh0 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号1"))  '帐号1
            Gysxx.Zh1 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号2"))  '帐号2
            Gysxx.Zh2 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号3"))  '帐号3
            Gysxx.Zh3 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号4"))  '帐号4
            Gysxx.Sh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("税号"))        '税号
            Gysxx.Lsh = OC_DbFiledVal_Ret_IntegetVal(Tmp_DR("供应商流水号"))        '流水号
            Gysxx.Use_flag = OC_DbFiledVal_Ret_IntegetVal(Tmp_DR("使用"))       '使用标记
            Gysxx.Fkqx = OC_DbFiledVal_Ret_IntegetVal(Tmp_DR("付款期限"))       '付款期限
            Gysxx.Lb = OC_DbFiledVal_Ret_StrVal(Tmp_DR("类别"))        '类别
            Gysxx.StoreName = OC_DbFiledVal_Ret_StrVal(Tmp_DR("门店名称"))    '门店名称
            Gysxx.Jsfs = OC_DbFiledVal_Ret_StrVal(Tmp_DR("货款结算方式"))    '货款结算方式
            Gysxx.Fhfs = OC_DbFiledVal_Ret_StrVal(Tmp_DR("发货方式"))    '发货方式
            Gysxx.Bz = OC_DbFiledVal_Ret_StrVal(Tmp_DR("备注"))        '备注
            ' Gys_Add and Gys_Chg convert the note with OC_Str_Rules_BZ_to_zy before writing, and
            ' this call applies OC_Str_Rules_BZ_to_char after reading; the two calls are the write
            ' and read sides of the same field.
            Gysxx.Bz = OC_Str_Rules_BZ_to_char(Gysxx.Bz)
            Gysxx.Jyfw = OC_DbFiledVal_Ret_StrVal(Tmp_DR("经营范围"))    '经营范围
            Gysxx.Xydj = OC_DbFiledVal_Ret_StrVal(Tmp_DR("信用等级"))    '信用等级
            Gysxx.Zje = OC_DbFiledVal_Ret_DecimalVal(Tmp_DR("总金额"))       '总金额
            Gysxx.Zfk = OC_DbFiledVal_Ret_DecimalVal(Tmp_DR("已付款"))       '已付款
            Gysxx.Zyuf = OC_DbFiledVal_Ret_DecimalVal(Tmp_DR("已预付"))      '已预付
            Gysxx.Zql = OC_DbFiledVal_Ret_DecimalVal(Tmp_DR("总去零"))      '总去零
            ' The payable is derived, never stored: 总金额 1000, 已付款 300, 已预付 200 and 总去零 50 give
            ' 450.
            Gysxx.Zyif = Gysxx.Zje - Gysxx.Zfk - Gysxx.Zyuf - Gysxx.Zql     '剩余金额
            Gysxx.Stop_Flag = OC_DbFiledVal_Ret_BooleanVal(Tmp_DR("停用"))      '停用
            '主联系人
            Gysxx.Lxr(0).Xm = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人1"))
            ' Contact slot 0 maps to the columns ending in 1, slot 1 to those ending in 2 and slot
            ' 2 to those ending in 3; slot 3 from GYS_Init stays empty.
            Gysxx.Lxr(0).Zw = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人职务1"))
            Gysxx.Lxr(0).Dh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人电话1"))
            Gysxx.Lxr(0).Sj = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人手机1"))
            Gysxx.Lxr(0).Qq = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人qq1"))
            Gysxx.Lxr(0).Email = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人email1"))
            '副联系人2
            Gysxx.Lxr(1).Xm = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人2"))
            Gysxx.Lxr(1).Zw = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人职务2"))
            Gysxx.Lxr(1).Dh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人电话2"))
            Gysxx.Lxr(1).Sj = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人手机2"))
            Gysxx.Lxr(1).Qq = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人qq2"))
            Gysxx.Lxr(1).Email = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人email2"))
            '副联系人3
            Gysxx.Lxr(2).Xm = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人3"))
            Gysxx.Lxr(2).Zw = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人职务3"))
            Gysxx.Lxr(2).Dh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人电话3"))
            Gysxx.Lxr(2).Sj = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人手机3"))
            Gysxx.Lxr(2).Qq = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人qq3"))
            Gysxx.Lxr(2).Email = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人email3"))
            ' True is returned only after every column was read; an unknown column name makes the
            ' reader's indexer throw, which the Catch turns into a message box and False.
            Return True
        Catch ex As Exception
            MsgBox("读取供应商信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' 获取新供应商的流水号
    ''' </summary>
    ''' <param name="gysbh">供应商编号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_New_GysLsh(ByVal gysbh As String) As String
        ' The stored 供应商流水号 is read through Gys_Read_Val and formatted with OC_format_Lsh; a
        ' missing supplier or null value comes back as Nothing, and CInt(Nothing) is 0, so the
        ' result is 0 in that format rather than an empty string.
        Try
            '单号转成数值，返回字符串
            Get_New_GysLsh = CInt(Gys_Read_Val(gysbh, "", "供应商流水号")).ToString(OC_format_Lsh)
        Catch ex As Exception
            ' Only a conversion or formatting failure reaches here, and the empty string it
            ' returns is what SetAndRet_New_GysLsh tests for.
            MsgBox("读取新的供应商流水号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' 设置且返回新的供应商单号
    ''' </summary>
    ''' <param name="gysbh">供应商编号辅助</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetAndRet_New_GysLsh(ByVal gysbh As String) As String
        Dim str_lsh As String
        Try
            ' The current stored value is the one handed out and the update below then advances
            ' the column, so with 供应商流水号 = 5 the caller gets 5 in OC_format_Lsh form and the row
            ' holds 6.
            str_lsh = Get_New_GysLsh(gysbh)          '销售流水
            ' An empty result means the read failed, so the counter is left unchanged.
            If str_lsh = "" Then Return str_lsh
            ' The database computes the increment from the column itself, using the same escaped
            ' number as the read.
            CNmain.RunSql("update [供应商信息] set [供应商流水号]=[供应商流水号] + 1  where 供应商编号='" & SqlText(gysbh) & "'")
            Return str_lsh
        Catch ex As Exception
            MsgBox("设置新的供应商流水号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' 获取新的进货当日流水号
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_New_jhdrLsh(ByVal rq As Date) As String
        Dim Rdr As OleDb.OleDbDataReader = Nothing
        ' The day range runs from 00:00:01 to 23:59:59 of rq: rq is formatted with OC_format_Date
        ' plus the fixed time text, and that string is converted back to a Date on assignment.
        Dim d1 As Date = rq.ToString(OC_format_Date & " 00:00:01")
        Dim d2 As Date = rq.ToString(OC_format_Date & " 23:59:59")
        Try
            ' Takes the highest 当日流水号 among 进货总表 rows dated within that day; the next number is
            ' that maximum plus one, e.g. a maximum of 7 yields 8 in OC_format_Lsh form.
            SqlStr = "select max([当日流水号]) as maxlsh  from [进货总表]  "
            SqlStr &= " where [日期] between ###" & d1.ToString(OC_format_DateTime) & "### and ###" & d2.ToString(OC_format_DateTime) & "###"
            CNmain.RunSql(SqlStr.ToString, Rdr)
            ' When the reader reports no rows, the first number of the day is 1 in OC_format_Lsh
            ' form.
            If Not Rdr.HasRows Then
                Dim temp As Integer = 1
                Return temp.ToString(OC_format_Lsh)          '第一个单号
            End If
            Rdr.Read()
            Dim int_Ret As Integer = OC_DbFiledVal_Ret_IntegetVal(Rdr("maxlsh")) + 1
            Return int_Ret.ToString(OC_format_Lsh)
        Catch ex As Exception
            ' Errors return Nothing with no message, unlike most methods here, so callers must
            ' test for Nothing rather than an empty string.
            Return Nothing
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()
        End Try
    End Function

    ''' <summary>
    ''' 获取供应商付款期限天数
    ''' </summary>
    ''' <param name="gysbh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Read_Fkqx(ByVal gysbh As String) As Integer
        Dim valobj As Object = Nothing
        ' Looks up by number only; a missing supplier, a null 付款期限 or a query error all come back
        ' as Nothing from Gys_Read_Val and become 0 days.
        valobj = Gys_Read_Val(gysbh, "", "付款期限")         '获取付款期限
        If valobj Is Nothing Then Return 0
        ' The Object is converted to Integer implicitly on return.
        Return valobj
    End Function

    ''' <summary>
    ''' 获取供应商名称
    ''' </summary>
    ''' <param name="bh">供应商编号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_Gys_Mc(ByVal bh As String) As String
        Dim valobj As Object = Nothing
        Try
            ' Looks up by number only; a missing supplier, a null 供应商 or a failed query all yield
            ' an empty string.
            valobj = Gys_Read_Val(bh, "", "供应商")         '获取供应商名称
            If valobj Is Nothing Then Return ""
            Return valobj
        Catch ex As Exception
            Return ""
        End Try


    End Function
    ''' <summary>
    ''' 获取供应商编号
    ''' </summary>
    ''' <param name="MC">供应商名称名称</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_Gys_BH(ByVal MC As String) As String
        Dim valobj As Object = Nothing
        Try
            ' The empty first argument makes Gys_Read_Val search by 供应商 name; if names repeat, the
            ' first row returned wins.
            valobj = Gys_Read_Val("", MC, "供应商编号")         '获取供应商编号
            If valobj Is Nothing Then Return ""
            Return valobj
        Catch ex As Exception
            Return ""
        End Try


    End Function

    ''' <summary>
    ''' 读自己想要的一个字段值返回，没有读到返回nothing
    ''' </summary>
    ''' <param name="gysbh"></param>
    ''' <param name="gysmc"></param>
    ''' <param name="Field_Name"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Read_Val(ByVal gysbh As String, ByVal gysmc As String, ByVal Field_Name As String) As Object
        ' Same key rule as Gys_Read: the number first, the name only when the number is empty, and
        ' Nothing when both are empty.
        If gysbh = "" And gysmc = "" Then Return Nothing
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Try
            If gysbh <> "" Then
                ' Only the requested column is selected, and it is read back below under the same
                ' Field_Name.
                SqlStr = "select [" & Field_Name & "] from [供应商信息] where [供应商编号]='" & SqlText(gysbh) & "'"
            Else
                SqlStr = "select [" & Field_Name & "] from [供应商信息] where [供应商]='" & SqlText(gysmc) & "'"
            End If
            CNmain.RunSql(SqlStr.ToString, Tmp_DR)
            If Not Tmp_DR.HasRows Then
                Return Nothing
            End If
            Tmp_DR.Read()
            '字段不存在，是空值
            If IsDBNull(Tmp_DR.Item(Field_Name)) Then Return Nothing

            ' The raw provider value is returned, so each caller converts it: Get_New_GysLsh with
            ' CInt, Gys_Read_Fkqx by implicit Integer conversion, and the name and number getters
            ' by implicit String conversion.
            Return Tmp_DR.Item(Field_Name)

        Catch
            ' A bare Catch turns every error, including an unknown column name, into the same
            ' Nothing as a missing row.
            Return Nothing
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' 返回供应商是否停用的标记，以供检查，不能读到? or 停用　or //没停用
    ''' </summary>
    ''' <param name="gysbh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Read_Stop_state(ByVal gysbh As String, ByVal gysmc As String) As String
        ' Returns one of three fixed strings, 无此供应商, 停用 or 没停用, instead of a Boolean, so a missing
        ' supplier can be told apart from an active one.
        If gysbh = "" And gysmc = "" Then Return "无此供应商"
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Try
            If gysbh <> "" Then
                SqlStr = "select [停用] from [供应商信息] where [供应商编号]='" & SqlText(gysbh) & "'"
            Else
                SqlStr = "select [停用] from [供应商信息] where [供应商]='" & SqlText(gysmc) & "'"
            End If
            CNmain.RunSql(SqlStr.ToString, Tmp_DR)
            If Not Tmp_DR.HasRows Then
                Return "无此供应商"
            End If
            Tmp_DR.Read()
            If OC_DbFiledVal_Ret_BooleanVal(Tmp_DR.Item("停用")) Then       '停用
                Return "停用"
            Else
                Return "没停用"
            End If
        Catch
            ' Query errors are reported as 无此供应商, the same text as a missing row.
            Return "无此供应商"
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' 对gysxx检查录入是否正确
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Check_info() As Boolean
        ' Only the two keys are validated; every other field may be empty. The checks read the
        ' shared Gysxx, so it must be filled before the call.
        If Gysxx.gysbh = "" Then
            MsgBox("供应商编号不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If Gysxx.gysmc = "" Then
            MsgBox("供应商名称不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 供应商增加
    ''' </summary>
    ''' <param name="Add_Type">操作类型:　增加供应商，导入供应商, 旧版导入</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Add(ByVal Add_Type As String) As Boolean
        ' Add_Type picks the behaviour: 增加供应商 or any other text runs validation, the duplicate
        ' number and name checks and the success message; 导入供应商 skips all of these and also
        ' Gys_Save_qc_dj; 旧版导入 skips the checks and message but writes the amounts from Gysxx and
        ' still runs Gys_Save_qc_dj.
        If Add_Type <> "导入供应商" And Add_Type <> "旧版导入" Then
            If Check_info() = False Then Return False
            ' The checks run before the transaction starts and before SqlStr is built, since each
            ' one overwrites SqlStr with its own query.
            If Check_Exist_Gysbh(Gysxx.gysbh) Then
                MsgBox("供应商编号:" & Gysxx.gysbh & " 已存在，增加失败！", MsgBoxStyle.Information)
                Return False
            End If
            If Check_Exist_Gysmc(Gysxx.gysmc) Then
                MsgBox("供应商名称:" & Gysxx.gysmc & " 已存在，增加失败？", MsgBoxStyle.Information)
                Return False
            End If
        End If

        ' The insert and the optional Gys_Save_qc_dj call share one transaction, so a failed
        ' opening-balance save removes the new row too.
        CNmain.BeginTransaction()
        Try
            ' The converted note is stored back into Gysxx.Bz, so after this call the structure
            ' holds the stored form rather than the text that was entered.
            Gysxx.Bz = OC_Str_Rules_BZ_to_zy(Gysxx.Bz)
            ' The column list and the Values list are matched by position only; adding a column
            ' means adding its value at the same place.
            SqlStr = "insert into [供应商信息] (供应商编号,供应商,电话,手机,传真,email,http,qq,邮编,地址"
            SqlStr &= ",开户行1,开户行2,开户行3,开户行4,帐号1,帐号2,帐号3,帐号4"
            SqlStr &= ",税号,供应商流水号,使用,付款期限,类别,门店名称,货款结算方式,发货方式,经营范围,信用等级,总金额,已付款,已预付,总去零,停用,备注"
            SqlStr &= ",联系人1,联系人职务1,联系人电话1,联系人手机1,联系人qq1,联系人email1"
            SqlStr &= ",联系人2,联系人职务2,联系人电话2,联系人手机2,联系人qq2,联系人email2"
            SqlStr &= ",联系人3,联系人职务3,联系人电话3,联系人手机3,联系人qq3,联系人email3"
            SqlStr &= ") Values ("
            SqlStr &= "'" & SqlText(Gysxx.gysbh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.gysmc) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Cz) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Email) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Http) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Yb) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Dz) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh0) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh1) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh2) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh3) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh0) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh1) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh2) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh3) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Sh) & "'"
            ' The running number is always stored as 1 and 使用 as 0, regardless of Gysxx.Lsh and
            ' Gysxx.Use_flag.
            SqlStr &= "," & CStr(1)
            SqlStr &= "," & CStr(0)
            SqlStr &= "," & CStr(Gysxx.Fkqx)
            SqlStr &= ",'" & SqlText(Gysxx.Lb) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.StoreName) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Jsfs) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Fhfs) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Jyfw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Xydj) & "'"
            ' Normal adds and 导入供应商 start with all four amounts at zero; only 旧版导入 carries Zje,
            ' Zfk, Zyuf and Zql over.
            If Add_Type <> "旧版导入" Then
                SqlStr &= "," & CStr(0)
                SqlStr &= "," & CStr(0)
                SqlStr &= "," & CStr(0)
                SqlStr &= "," & CStr(0)
            Else
                SqlStr &= "," & CStr(Gysxx.Zje)
                SqlStr &= "," & CStr(Gysxx.Zfk)
                SqlStr &= "," & CStr(Gysxx.Zyuf)
                SqlStr &= "," & CStr(Gysxx.Zql)
            End If
            ' CStr of a Boolean gives the text True or False, which goes into the statement
            ' without quotes.
            SqlStr &= "," & CStr(Gysxx.Stop_Flag)
            SqlStr &= ",'" & Gysxx.Bz & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Xm) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Zw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Email) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Xm) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Zw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Email) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Xm) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Zw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Email) & "'"
            SqlStr &= ")"
            CNmain.RunSql(SqlStr.ToString)
            If Add_Type <> "导入供应商" Then
                ' When LOA_Int_qcjz_flag is 1 the opening-balance record is saved with the new
                ' number as both old and new key and Zje as the amount; a False return jumps to
                ' errproc.
                If LOA_Int_qcjz_flag = 1 Then
                    If Not Gys_Save_qc_dj(Gysxx.gysbh, Gysxx.gysbh, Gysxx.Zje) Then
                        GoTo errproc
                    End If
                End If
            End If
            CNmain.Commit()
            ' The success message appears only for interactive adds, so bulk imports stay silent
            ' for each row.
            If Add_Type <> "导入供应商" And Add_Type <> "旧版导入" Then
                MsgBox("供应商增加成功！", MsgBoxStyle.Information)
            End If

            ' Returning here keeps the normal path from falling through into the rollback under
            ' errproc.
            Return True
' Reached only by the GoTo above; it rolls back the insert and returns False without a message.
errproc:
            CNmain.Rollback()
            Return False
        Catch ex As Exception
            ' Any exception, including a failed insert, rolls back and names the number that
            ' failed.
            CNmain.Rollback()
            MsgBox("增加失败,编号:" & Gysxx.gysbh & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 导出供应商到mdb 文件 返回导出的数量，-1为取消退出
    ''' </summary>
    ''' <param name="gysbh">供应商编号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function 导出供应商到MDB(ByVal gysbh() As String, ByVal Prompt_flag As Boolean) As Integer
        ' The confirmation comes first; No returns -1, the same value used for cancelling mid-way,
        ' while an exception later returns 0.
        If MessageBox.Show("您现在确认要把这些供应商导出生成mdb文件吗？" & vbCrLf & _
                           "复制生成的mdb文件，可以导入回到大洋软件里" & vbCrLf & _
                           "导入方法:软件窗口的【供应商信息】-按钮【工具】-【导入】-【从mdb文件导入】", _
                            "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return -1

        '获取要导出的路径文件名
        Dim Output_Path As String = Get_Output_Path()
        ' Each export gets a new file named from the current time in yyyyMMddHHmmss form, inside
        ' the folder from Get_Output_Path.
        Dim Path_Filename As String = Output_Path & "\导出供应商信息_" & Now.ToString("yyyyMMddHHmmss") & ".mdb"

        Dim Tmp_Dr_AAA As OleDb.OleDbDataReader = Nothing          '用于读的临时mdb的数据集
        Dim Tmp_Dr_BBB As OleDb.OleDbDataReader = Nothing          '用于读的数据集
        ' A second MyDB connection to the copied file, separate from CNmain, so the inserts go
        ' only into the copy; it is closed in Finally.
        Dim CncopyDB As New MyDB                     '复本库连接
        Dim Class_SP As New Class_SP      '商品类
        Dim Out_Count As Integer = 0                 '导出的数量
        Dim i As Integer             '用于ＦＯＲ循环

        Try
            '如果路径里没有空白的emp.mdb文件, 提示出错退出！
            If Not System.IO.File.Exists(Application.StartupPath & "\" & Mdl_全局常量.Main_Mdb_EMP_Filename) Then
                MessageBox.Show("在软件路径 " & Application.StartupPath & " 里缺少 " & Mdl_全局常量.Main_Mdb_EMP_Filename & " 文件！")
                Return -1
            End If

            '替换生成mdb
            System.IO.File.Copy(Application.StartupPath & "\" & Mdl_全局常量.Main_Mdb_EMP_Filename, Path_Filename, True)

            '打开复本库
            CncopyDB.OpenDb("access", Path_Filename, "admin", Mdb_Pass, "")

            ' Each number is loaded into the shared Gysxx by Gys_Read and then written from Gysxx
            ' by gys_Add_To_Out, so the two calls must stay in this order, and Gysxx holds the
            ' last exported supplier afterwards.
            For i = 0 To gysbh.GetUpperBound(0)
                ' Empty entries are skipped silently and are not counted.
                If gysbh(i) = "" Then Continue For
                If Gys_Read(gysbh(i), "") = False Then
                    ' Answering No returns -1 even when earlier suppliers were already written,
                    ' and the file stays on disk.
                    If MessageBox.Show("不能找到供应商:" & gysbh(i) & " ，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Return -1
                    End If
                    Continue For
                End If
                If gys_Add_To_Out(CncopyDB) = False Then
                    If MessageBox.Show("供应商:" & gysbh(i) & " 导出失改，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Return -1
                    Else
                        Continue For
                    End If
                Else
                    ' Only suppliers actually inserted into the copy are counted.
                    Out_Count += 1
                End If
            Next
            ' With Prompt_flag False the count is returned without a final message, though the
            ' confirmation and per-supplier questions still appear.
            If Prompt_flag Then
                If Out_Count > 0 Then
                    MessageBox.Show("导出成功，共导出了 " & Out_Count.ToString & " 个供应商!" & vbCrLf & "导出文件:" & Path_Filename)
                Else
                    MessageBox.Show("导出失败,没有商品被导出！")
                End If
            End If
            Return Out_Count

        Catch ex As Exception
            MessageBox.Show("导出供应商信息有误！" & vbCrLf & ex.Message)
            ' An exception returns 0, which the caller sees the same way as an export in which no
            ' supplier was written.
            Return 0
        Finally
            If Not IsNothing(Tmp_Dr_AAA) Then Tmp_Dr_AAA.Close()
            If Not IsNothing(Tmp_Dr_BBB) Then Tmp_Dr_BBB.Close()
            ' The copy connection is closed on every exit path, including the -1 returns inside
            ' the loop.
            CncopyDB.Close()
        End Try
    End Function

    ''' <summary>
    ''' 把供应商资料增加到mdb文件复本,可以是导入的目的mdb文件，也可以是导出的mdb文件
    ''' </summary>
    ''' <param name="CncopyDB">目的mdb数据库连接</param>
    ''' <returns>增加成功返回True,否则返回False</returns>
    ''' <remarks></remarks>
    Private Function gys_Add_To_Out(ByRef CncopyDB As MyDB) As Boolean
        ' Validates the shared Gysxx, which must already be filled; an empty number or name shows
        ' a message and skips this supplier.
        If Check_info() = False Then Return False

        Try
            ' The supplier's category goes into the copy's 类别 table with order 0, level 1 and item
            ' 供应商; this insert runs once per exported supplier, before the supplier row.
            SqlStr = "insert into 类别 (顺序,类别,类别层次,项目) values (0,'" & SqlText(Gysxx.Lb) & "',1,'供应商')"
            CncopyDB.RunSql(SqlStr)

            ' Same column order as Gys_Add, but the amounts and 停用 are written as 0 and the note
            ' is only escaped, not converted with OC_Str_Rules_BZ_to_zy.
            SqlStr = "insert into [供应商信息] (供应商编号,供应商,电话,手机,传真,email,http,qq,邮编,地址"
            SqlStr &= ",开户行1,开户行2,开户行3,开户行4,帐号1,帐号2,帐号3,帐号4"
            SqlStr &= ",税号,供应商流水号,使用,付款期限,类别,门店名称,货款结算方式,发货方式,经营范围,信用等级,总金额,已付款,已预付,总去零,停用,备注"
            SqlStr &= ",联系人1,联系人职务1,联系人电话1,联系人手机1,联系人qq1,联系人email1"
            SqlStr &= ",联系人2,联系人职务2,联系人电话2,联系人手机2,联系人qq2,联系人email2"
            SqlStr &= ",联系人3,联系人职务3,联系人电话3,联系人手机3,联系人qq3,联系人email3"
            SqlStr &= ") Values ("
            SqlStr &= "'" & SqlText(Gysxx.gysbh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.gysmc) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Cz) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Email) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Http) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Yb) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Dz) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh0) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh1) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh2) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Khh3) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh0) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh1) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh2) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Zh3) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Sh) & "'"
            SqlStr &= "," & CStr(1)
            SqlStr &= "," & CStr(0)
            SqlStr &= "," & CStr(Gysxx.Fkqx)
            SqlStr &= ",'" & SqlText(Gysxx.Lb) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.StoreName) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Jsfs) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Fhfs) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Jyfw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Xydj) & "'"
            ' 总金额, 已付款, 已预付, 总去零 and then 停用 are all 0, so an exported file carries no balances
            ' and marks every supplier as not stopped.
            SqlStr &= "," & CStr(0)
            SqlStr &= "," & CStr(0)
            SqlStr &= "," & CStr(0)
            SqlStr &= "," & CStr(0)
            SqlStr &= "," & CStr(0)
            SqlStr &= ",'" & SqlText(Gysxx.Bz) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Xm) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Zw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(0).Email) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Xm) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Zw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(1).Email) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Xm) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Zw) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Dh) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Sj) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Qq) & "'"
            SqlStr &= ",'" & SqlText(Gysxx.Lxr(2).Email) & "'"
            SqlStr &= ")"
            ' Runs on the copy connection with no transaction, so a category row already inserted
            ' stays even if this insert fails.
            CncopyDB.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' 第一步,读被导入mdb文件的供应商信息与供应商类别
    ''' </summary>
    ''' <param name="GYSLB">返回供应商类别</param>
    ''' <returns>返回读取到的供应商数量，-1为返回出错</returns>
    ''' <remarks></remarks>
    Private Function 导入mdb_读取供应商信息与类别(ByRef GYSLB() As String) As Integer
        ' Step one of an mdb import: the user picks a file, and cancelling returns -1 before
        ' anything is opened.
        Dim Form_FindField As FrmFrom_Select_file = New FrmFrom_Select_file("")
        Form_FindField.Find_File_Type = "Mdb文件|*.mdb"
        Form_FindField.LBmain.Text = "选择要导入的Mdb文件"
        Form_FindField.Lbfiletype.Text = "MDB文件:"
        Form_FindField.Text = Form_FindField.LBmain.Text
        If Form_FindField.ShowDialog() <> DialogResult.OK Then Return -1

        Dim Path_Filename As String = Form_FindField.TxtPath_Filename.Text

        ' n counts from -1 so the first row lands in slot 0, replacing the single empty slot the
        ' caller created with ReDim.
        Dim n As Integer = -1
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Dim CncopyDB As New MyDB         '复本库连接

        Try
            ' The chosen file is opened through its own MyDB connection with the same login values
            ' used for export copies, and closed in Finally.
            CncopyDB.OpenDb("access", Path_Filename, "admin", Mdb_Pass, "")

            CncopyDB.RunSql("select * from [供应商信息] ", Tmp_DR)
            ' An empty 供应商信息 table returns -1, which the caller reports as a failed read.
            If Tmp_DR.HasRows = False Then
                Return -1
            End If

            Do While Tmp_DR.Read
                n += 1
                ' ReDim Preserve grows the shared buffer by one slot per row, and GYS_Init fills
                ' the new slot with defaults before the columns are copied.
                ReDim Preserve gysxx_From_In_Struct(n)
                GYS_Init(gysxx_From_In_Struct(n))
                gysxx_From_In_Struct(n).gysbh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("供应商编号"))   '供应商编号
                gysxx_From_In_Struct(n).gysmc = OC_DbFiledVal_Ret_StrVal(Tmp_DR("供应商"))   '供应商
                ' Only the first contact's name is taken from the file; the other contact fields
                ' stay empty from GYS_Init.
                gysxx_From_In_Struct(n).Lxr(0).Xm = OC_DbFiledVal_Ret_StrVal(Tmp_DR("联系人1"))
                gysxx_From_In_Struct(n).Dh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("电话"))    '电话
                gysxx_From_In_Struct(n).Sj = OC_DbFiledVal_Ret_StrVal(Tmp_DR("手机"))        '手机
                gysxx_From_In_Struct(n).Cz = OC_DbFiledVal_Ret_StrVal(Tmp_DR("传真"))        '传真
                gysxx_From_In_Struct(n).Email = OC_DbFiledVal_Ret_StrVal(Tmp_DR("email"))    'Email
                gysxx_From_In_Struct(n).Http = OC_DbFiledVal_Ret_StrVal(Tmp_DR("http"))      '网址
                gysxx_From_In_Struct(n).qq = OC_DbFiledVal_Ret_StrVal(Tmp_DR("qq"))  'Qq
                gysxx_From_In_Struct(n).Yb = OC_DbFiledVal_Ret_StrVal(Tmp_DR("邮编"))    '邮编
                gysxx_From_In_Struct(n).Dz = OC_DbFiledVal_Ret_StrVal(Tmp_DR("地址"))       '地址
                gysxx_From_In_Struct(n).Khh0 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行1"))   '开户行1
                gysxx_From_In_Struct(n).Khh1 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行2"))   '开户行2
                gysxx_From_In_Struct(n).Khh2 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行3"))   '开户行3
                gysxx_From_In_Struct(n).Khh3 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("开户行4"))   '开户行4
                gysxx_From_In_Struct(n).Zh0 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号1"))  '帐号1
                gysxx_From_In_Struct(n).Zh1 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号2"))  '帐号2
                gysxx_From_In_Struct(n).Zh2 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号3"))  '帐号3
                gysxx_From_In_Struct(n).Zh3 = OC_DbFiledVal_Ret_StrVal(Tmp_DR("帐号4"))  '帐号4
                gysxx_From_In_Struct(n).Sh = OC_DbFiledVal_Ret_StrVal(Tmp_DR("税号"))        '税号
                ' The running number is taken from the file here, but Gys_Add stores 1 regardless.
                gysxx_From_In_Struct(n).Lsh = OC_DbFiledVal_Ret_IntegetVal(Tmp_DR("供应商流水号"))        '流水号
                ' The use flag, store, amounts and stop flag are reset below, so imported
                ' suppliers start as 所有门店 with no balance whatever the file holds.
                gysxx_From_In_Struct(n).Use_flag = 0      '使用标记
                gysxx_From_In_Struct(n).Fkqx = OC_DbFiledVal_Ret_IntegetVal(Tmp_DR("付款期限"))       '付款期限
                gysxx_From_In_Struct(n).Lb = OC_DbFiledVal_Ret_StrVal(Tmp_DR("类别"))        '类别
                gysxx_From_In_Struct(n).StoreName = "所有门店"    '门店名称
                gysxx_From_In_Struct(n).Jsfs = OC_DbFiledVal_Ret_StrVal(Tmp_DR("货款结算方式"))    '货款结算方式
                gysxx_From_In_Struct(n).Fhfs = OC_DbFiledVal_Ret_StrVal(Tmp_DR("发货方式"))    '发货方式
                gysxx_From_In_Struct(n).Bz = OC_DbFiledVal_Ret_StrVal(Tmp_DR("备注"))        '备注
                gysxx_From_In_Struct(n).Jyfw = OC_DbFiledVal_Ret_StrVal(Tmp_DR("经营范围"))    '经营范围
                gysxx_From_In_Struct(n).Xydj = OC_DbFiledVal_Ret_StrVal(Tmp_DR("信用等级"))    '信用等级
                gysxx_From_In_Struct(n).Zje = 0      '总金额
                gysxx_From_In_Struct(n).Zfk = 0      '已付款
                gysxx_From_In_Struct(n).Zyuf = 0     '已预付
                gysxx_From_In_Struct(n).Zql = 0      '总去零
                gysxx_From_In_Struct(n).Zyif = 0     '剩余金额
                gysxx_From_In_Struct(n).Stop_Flag = False      '停用
            Loop
            Dim TmpNum As Integer = -1  '供应商类别计数用
            ' GYSLB is reset to one slot and the first category overwrites it, since TmpNum starts
            ' at -1.
            ReDim GYSLB(0)
            ' The first reader is closed before the category query reuses the Tmp_DR variable.
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()

            ' select distinct lists each category of the file once; an empty category is kept here
            ' and skipped later by the caller.
            CncopyDB.RunSql("select distinct 类别 from [供应商信息] ", Tmp_DR)
            If Tmp_DR.HasRows = False Then
                ' Nothing tells the caller there are no categories; it tests IsNothing before its
                ' category loop.
                GYSLB = Nothing
            End If
            While Tmp_DR.Read
                TmpNum += 1
                ReDim Preserve GYSLB(TmpNum)
                GYSLB(TmpNum) = OC_DbFiledVal_Ret_StrVal(Tmp_DR("类别"))
            End While

            ' Returns the number of suppliers read, one more than the last slot index.
            Return n + 1

        Catch ex As Exception
            MsgBox("读取导入mdb文件的供应商信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
            CncopyDB.Close()
        End Try
    End Function


    ''' <summary>
    ''' 第一步,读被导入excel文件的供应商信息与供应商类别
    ''' </summary>
    ''' <param name="GYSLB">返回供应商类别</param>
    ''' <returns>返回读取到的供应商数量，-1为返回出错</returns>
    ''' <remarks></remarks>
    Private Function 导入excel_读取供应商信息与类别(ByRef GYSLB() As String) As Integer
        ' Same first step as the mdb reader but for an Excel sheet, with cancel again returning
        ' -1.
        Dim Form_FindField As FrmFrom_Select_file = New FrmFrom_Select_file("")
        Form_FindField.Find_File_Type = "Excel文件|*.xls;*.xlsx"
        Form_FindField.LBmain.Text = "选择要导入的Excel文件"
        Form_FindField.Lbfiletype.Text = "Excel文件:"
        Form_FindField.Text = Form_FindField.LBmain.Text
        Form_FindField.Look_Find_PathFilename = Con_供应商信息格式范例文件
        If Form_FindField.ShowDialog() <> DialogResult.OK Then Return -1

        Dim Path_Filename As String = Form_FindField.TxtPath_Filename.Text
        Dim Tmp_Gysbh As String = ""
        Dim Tmp_have_find As Boolean = False
        Dim n As Integer = -1
        Try
            Dim DataTable_From_Excel As New DataTable
            ' NPOI reads the sheet into a table. Nothing returns -1 here, which the caller treats
            ' as failure.
            DataTable_From_Excel = ExcelProc.Mdl_npoi.ReadExcelToDatatable(Path_Filename)
            If DataTable_From_Excel Is Nothing Then
                Return -1
            End If
            ' A sheet with no data rows also returns -1.
            If DataTable_From_Excel.Rows.Count = 0 Then
                Return -1
            End If

            ' Starts at -1 so the first new category overwrites slot 0 of the array passed in.
            Dim Tmp_lb_index As Integer = -1
            ' Columns are looked up by header text, and DataRow.Item throws for a missing header,
            ' which the Catch turns into -1 for the whole file.
            For Each mRow As DataRow In DataTable_From_Excel.Rows
                ' Rows missing either number or name are skipped entirely; they do not advance n
                ' and are not counted in the total.
                If OC_DbFiledVal_Ret_StrVal(mRow.Item("供应商编号")) = "" Or OC_DbFiledVal_Ret_StrVal(mRow.Item("供应商")) = "" Then
                    Continue For
                End If
                n += 1
                ReDim Preserve gysxx_From_In_Struct(n)
                GYS_Init(gysxx_From_In_Struct(n))
                ' OC_Str_Rules is applied to number, name, contact, phone, mobile, address,
                ' settlement, delivery, scope and credit fields; fax, email, web, qq, postcode,
                ' bank, account, tax number, category and note are copied as read.
                gysxx_From_In_Struct(n).gysbh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("供应商编号")))
                gysxx_From_In_Struct(n).gysmc = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("供应商")))
                gysxx_From_In_Struct(n).Lxr(0).Xm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("联系人")))
                gysxx_From_In_Struct(n).Dh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("电话")))    '电话
                gysxx_From_In_Struct(n).Sj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("手机")))        '手机
                gysxx_From_In_Struct(n).Cz = OC_DbFiledVal_Ret_StrVal(mRow.Item("传真"))        '传真
                gysxx_From_In_Struct(n).Email = OC_DbFiledVal_Ret_StrVal(mRow.Item("email"))    'Email
                gysxx_From_In_Struct(n).Http = OC_DbFiledVal_Ret_StrVal(mRow.Item("http"))      '网址
                gysxx_From_In_Struct(n).qq = OC_DbFiledVal_Ret_StrVal(mRow.Item("qq"))  'Qq
                gysxx_From_In_Struct(n).Yb = OC_DbFiledVal_Ret_StrVal(mRow.Item("邮编"))    '邮编
                gysxx_From_In_Struct(n).Dz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("地址")))       '地址
                gysxx_From_In_Struct(n).Khh0 = OC_DbFiledVal_Ret_StrVal(mRow.Item("开户行1"))   '开户行1
                gysxx_From_In_Struct(n).Khh1 = OC_DbFiledVal_Ret_StrVal(mRow.Item("开户行2"))   '开户行2
                gysxx_From_In_Struct(n).Khh2 = OC_DbFiledVal_Ret_StrVal(mRow.Item("开户行3"))   '开户行3
                gysxx_From_In_Struct(n).Khh3 = OC_DbFiledVal_Ret_StrVal(mRow.Item("开户行4"))   '开户行4
                gysxx_From_In_Struct(n).Zh0 = OC_DbFiledVal_Ret_StrVal(mRow.Item("帐号1"))  '帐号1
                gysxx_From_In_Struct(n).Zh1 = OC_DbFiledVal_Ret_StrVal(mRow.Item("帐号2"))  '帐号2
                gysxx_From_In_Struct(n).Zh2 = OC_DbFiledVal_Ret_StrVal(mRow.Item("帐号3"))  '帐号3
                gysxx_From_In_Struct(n).Zh3 = OC_DbFiledVal_Ret_StrVal(mRow.Item("帐号4"))  '帐号4
                gysxx_From_In_Struct(n).Sh = OC_DbFiledVal_Ret_StrVal(mRow.Item("税号"))        '税号
                ' The running number is fixed at 1 and the store at 所有门店, whatever the sheet
                ' holds.
                gysxx_From_In_Struct(n).Lsh = 1        '流水号
                gysxx_From_In_Struct(n).Use_flag = 0      '使用标记
                gysxx_From_In_Struct(n).Fkqx = OC_DbFiledVal_Ret_IntegetVal(mRow.Item("付款期限"))       '付款期限
                gysxx_From_In_Struct(n).Lb = OC_DbFiledVal_Ret_StrVal(mRow.Item("类别"))        '类别
                gysxx_From_In_Struct(n).StoreName = "所有门店"    '门店名称
                gysxx_From_In_Struct(n).Jsfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("货款结算方式")))    '货款结算方式
                gysxx_From_In_Struct(n).Fhfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("发货方式")))    '发货方式
                gysxx_From_In_Struct(n).Jyfw = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("经营范围")))    '经营范围
                gysxx_From_In_Struct(n).Xydj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(mRow.Item("信用等级")))    '信用等级
                gysxx_From_In_Struct(n).Zje = 0      '总金额
                gysxx_From_In_Struct(n).Zfk = 0      '已付款
                gysxx_From_In_Struct(n).Zyuf = 0     '已预付
                gysxx_From_In_Struct(n).Zql = 0      '总去零
                gysxx_From_In_Struct(n).Zyif = 0     '剩余金额
                gysxx_From_In_Struct(n).Stop_Flag = False      '停用
                gysxx_From_In_Struct(n).Bz = OC_DbFiledVal_Ret_StrVal(mRow.Item("备注"))        '备注
                ' A category is appended only when Check_arr_samp_strval returns False for it
                ' against the list built so far; empty categories are collected too and later
                ' skipped by the caller.
                If Not Check_arr_samp_strval(GYSLB, OC_DbFiledVal_Ret_StrVal(mRow.Item("类别"))) Then
                    Tmp_lb_index += 1
                    ReDim Preserve GYSLB(Tmp_lb_index)
                    GYSLB(Tmp_lb_index) = OC_DbFiledVal_Ret_StrVal(mRow.Item("类别"))      '类别
                End If

            Next
            ' Counts only rows that had both number and name; a result of 0 is treated as failure
            ' by the caller's <= 0 test.
            Return n + 1

        Catch ex As Exception
            MsgBox("读取导入Excel文件的供应商信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' 从文件导入供应商
    ''' </summary>
    ''' <param name="In_Type">导入文件类型:EXCEL, MDB</param>
    ''' <returns>返回导入的供应商数量，-1为取消或出错退出</returns>
    ''' <remarks></remarks>
    Public Function 从文件导入供应商(ByVal In_Type As String, ByVal Prompt_Flag As Boolean) As Integer
        Dim Tmp_Dr_AAA As OleDb.OleDbDataReader = Nothing          '用于读的临时mdb的数据集
        Dim Tmp_Dr_BBB As OleDb.OleDbDataReader = Nothing          '用于读的待库的数据集
        Dim Out_Count As Integer = 0                 '导入的数量
        ' The buffer is reset to one slot before reading, so suppliers from an earlier import
        ' never mix into this one.
        ReDim gysxx_From_In_Struct(0)

        ' Filled ByRef by the chosen reader with the categories found in the file.
        Dim s_gyslb(0) As String        '供应商类别

        Dim i As Integer             '用于循环
        Dim Find_Flag As Boolean = False     '查找标记
        Dim frmproc_in_Obj As frmproc_in = Nothing
        Try
            '读导入文件的供应商信息
            Select Case In_Type.ToUpper
                ' MDB selects the mdb reader; any other value, in any letter case, goes to the
                ' Excel reader.
                Case "MDB"
                    ' The mdb reader is treated as failed only on -1, while for the Excel reader a
                    ' count of 0 also fails.
                    If 导入mdb_读取供应商信息与类别(s_gyslb) = -1 Then
                        MessageBox.Show("没能读取到供应商，导入失败！")
                        Return -1
                    End If
                Case Else
                    If 导入excel_读取供应商信息与类别(s_gyslb) <= 0 Then
                        MessageBox.Show("没能读取到供应商，导入失败！")
                        Return -1
                    End If
            End Select


            '提问确认
            If MessageBox.Show("共从导入文件中读取到:" & (gysxx_From_In_Struct.GetUpperBound(0) + 1).ToString & " 个供应商资料，您确认要导入吗？" & vbCrLf & vbCrLf & _
                               "注:如果导入的供应商名称或供应商编号已存在将不会再导入也不会更新！", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                ' Declining here returns -1 after the file was read but before any supplier is
                ' written.
                Return -1
            End If

            '显示正在处理的窗体
            frmproc_in_Obj = New frmproc_in(1, gysxx_From_In_Struct.GetUpperBound(0) + 1)
            frmproc_in_Obj.Show()

            '导入循环
            For i = 0 To gysxx_From_In_Struct.GetUpperBound(0)
                ' Stopping from the progress form exits the loop; suppliers already added stay
                ' saved, and the category step below still runs.
                If frmproc_in_Obj.Get_End_Flag Then Exit For
                frmproc_in_Obj.Add_1()
                ' DoEvents lets the progress form repaint and take the stop request between
                ' suppliers.
                System.Windows.Forms.Application.DoEvents()
                ' Each buffered entry is copied into the shared Gysxx because Gys_Add reads only
                ' Gysxx.
                Gysxx = gysxx_From_In_Struct(i)
                ' A supplier is skipped, not updated, when its number or its name already exists;
                ' skipped rows are not counted and show no message.
                If Check_Exist_Gysbh(Gysxx.gysbh) = True Or Check_Exist_Gysmc(Gysxx.gysmc) = True Then
                    Continue For
                End If
                ' Each supplier commits in its own Gys_Add transaction, so answering No below
                ' returns -1 with earlier imports already saved.
                If Gys_Add("导入供应商") = False Then
                    If MessageBox.Show("供应商:" & Gysxx.gysbh & " 导入失改，您要继续导入吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        Return -1
                    Else
                        Continue For
                    End If
                Else
                    Out_Count += 1
                End If
            Next


            ' SysVal_read for 供应商 runs before the category comparison, which reads
            ' SysVal_Gyslb_name, and again after the inserts.
            SysVal_read("供应商")

            '新增供应商与类别
            If Not IsNothing(s_gyslb) Then
                '导入的供应商类别有,但系统里没的类别将产生并增加到系统类别中(类别的层次可能不准确！)
                For i = 0 To s_gyslb.GetUpperBound(0)
                    '查看导入的供应商类别存还是不存
                    Find_Flag = False
                    ' Find_Flag is set when any known category equals the imported one; this =
                    ' ignores case because of Option Compare Text.
                    For j = 0 To SysVal_Gyslb_name.GetUpperBound(0)
                        If SysVal_Gyslb_name(j) = s_gyslb(i) Then Find_Flag = True
                    Next
                    ' Empty category names are never inserted. The 顺序 value is 10000 plus the sum
                    ' of year, month, day, hour, minute and second, e.g. a time of 9:15:30 adds 9
                    ' + 15 + 30 = 54 to that sum.
                    If Find_Flag = False And s_gyslb(i) <> "" Then
                        '不存在的就添加到供应商类别中
                        CNmain.RunSql("insert into 类别 (顺序,类别,类别层次,项目) values (" & CStr(10000 + Today.Year + Today.Month + Today.Day + Now.Hour + Now.Minute + Now.Second) & ",'" & SqlText(s_gyslb(i)) & "',1,'供应商')")
                    End If
                Next
            End If
            SysVal_read("供应商")

            ' The progress form is disposed here and again in Finally whenever it is not Nothing.
            frmproc_in_Obj.Dispose()            '关闭正在处理的窗体

            If Prompt_Flag Then
                ' The message gives both the number read and the number added; the difference
                ' covers skipped, failed and, after a stop, unprocessed entries.
                MessageBox.Show("导入操作完成，共读取到" & CStr(gysxx_From_In_Struct.GetUpperBound(0) + 1) & " 个供应商，导入成功了 " & Out_Count.ToString & " 个供应商!")
            End If
            Return Out_Count
        Catch ex As Exception
            MessageBox.Show("导入供应商信息有误！" & vbCrLf & ex.Message)
            ' Any exception returns -1, the same value as a cancel.
            Return -1
        Finally
            If Not IsNothing(Tmp_Dr_AAA) Then Tmp_Dr_AAA.Close()
            If Not IsNothing(Tmp_Dr_BBB) Then Tmp_Dr_BBB.Close()
            If Not IsNothing(frmproc_in_Obj) Then frmproc_in_Obj.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' 更改供应商信息
    ''' </summary>
    ''' <param name="Sou_Gysbh">原供应商编号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Chg(ByVal Sou_Gysbh As String, ByVal Sou_Gysmc As String) As Boolean
        ' Sou_Gysbh and Sou_Gysmc are the number and name before editing, while Gysxx holds the
        ' edited values; an empty original number ends the call at once.
        If Sou_Gysbh = "" Then
            Return False
        End If

        If Not Check_info() Then Return False
        ' Uniqueness is checked only for a key that changed; ToUpper makes a case-only change
        ' count as unchanged, so changing ABC to abc skips both the check and the related cascades
        ' below.
        If Sou_Gysbh.ToUpper <> Gysxx.gysbh.ToUpper Then
            '检测新供应商编号是否已存在
            If Check_Exist_Gysbh(Gysxx.gysbh) Then
                MessageBox.Show("供应商编号:" & Gysxx.gysbh & " 已存在，增加失败！")
                Return False
            End If
        End If
        If Sou_Gysmc.ToUpper <> Gysxx.gysmc.ToUpper Then
            '检测新供应商名称是否已存在
            If Check_Exist_Gysmc(Gysxx.gysmc) Then
                MessageBox.Show("供应商名称:" & Gysxx.gysmc & " 已存在，增加失败！")
                Return False
            End If
        End If
        ' Checked last, just before the transaction, so the edit fails when no row holds the
        ' original number any more.
        If Not Check_Exist_Gysbh(Sou_Gysbh) Then
            MessageBox.Show(Sou_Gysbh & " 不存在（可能已被其它用户删除或修改，操作不成功！")
            Return False
        End If
        ' The main update, the key cascades and the opening-balance save share one transaction, so
        ' a failure in any of them rolls back all.
        CNmain.BeginTransaction()
        Try
            ' As in Gys_Add, the note is converted before writing and the converted text stays in
            ' Gysxx.Bz.
            Gysxx.Bz = OC_Str_Rules_BZ_to_zy(Gysxx.Bz)
            ' The update leaves 供应商流水号, 使用 and the four amount columns untouched; keys,
            ' descriptive fields, contacts and 停用 are rewritten.
            SqlStr = "update [供应商信息] set "
            SqlStr &= "  供应商编号='" & SqlText(Gysxx.gysbh) & "'"
            SqlStr &= "  ,供应商='" & SqlText(Gysxx.gysmc) & "'"
            SqlStr &= "  ,电话='" & SqlText(Gysxx.Dh) & "'"
            SqlStr &= "  ,手机='" & SqlText(Gysxx.Sj) & "'"
            SqlStr &= "  ,传真='" & SqlText(Gysxx.Cz) & "'"
            SqlStr &= "  ,email='" & SqlText(Gysxx.Email) & "'"
            SqlStr &= "  ,http='" & SqlText(Gysxx.Http) & "'"
            SqlStr &= "  ,qq='" & SqlText(Gysxx.qq) & "'"
            SqlStr &= "  ,邮编='" & SqlText(Gysxx.Yb) & "'"
            SqlStr &= "  ,地址='" & SqlText(Gysxx.Dz) & "'"
            SqlStr &= "  ,开户行1='" & SqlText(Gysxx.Khh0) & "'"
            SqlStr &= "  ,开户行2='" & SqlText(Gysxx.Khh1) & "'"
            SqlStr &= "  ,开户行3='" & SqlText(Gysxx.Khh2) & "'"
            SqlStr &= "  ,开户行4='" & SqlText(Gysxx.Khh3) & "'"
            SqlStr &= "  ,帐号1='" & SqlText(Gysxx.Zh0) & "'"
            SqlStr &= "  ,帐号2='" & SqlText(Gysxx.Zh1) & "'"
            SqlStr &= "  ,帐号3='" & SqlText(Gysxx.Zh2) & "'"
            SqlStr &= "  ,帐号4='" & SqlText(Gysxx.Zh3) & "'"
            SqlStr &= "  ,税号='" & SqlText(Gysxx.Sh) & "'"
            SqlStr &= "  ,付款期限=" & CStr(Gysxx.Fkqx)
            SqlStr &= "  ,类别='" & SqlText(Gysxx.Lb) & "'"
            SqlStr &= "  ,门店名称='" & SqlText(Gysxx.StoreName) & "'"
            SqlStr &= "  ,货款结算方式='" & SqlText(Gysxx.Jsfs) & "'"
            SqlStr &= "  ,发货方式='" & SqlText(Gysxx.Fhfs) & "'"
            SqlStr &= "  ,经营范围='" & SqlText(Gysxx.Jyfw) & "'"
            SqlStr &= "  ,信用等级='" & SqlText(Gysxx.Xydj) & "'"
            SqlStr &= "  ,停用=" & CStr(Gysxx.Stop_Flag)
            SqlStr &= "  ,备注='" & Gysxx.Bz & "'"

            SqlStr &= "  ,联系人1='" & SqlText(Gysxx.Lxr(0).Xm) & "'"
            SqlStr &= "  ,联系人职务1='" & SqlText(Gysxx.Lxr(0).Zw) & "'"
            SqlStr &= "  ,联系人电话1='" & SqlText(Gysxx.Lxr(0).Dh) & "'"
            SqlStr &= "  ,联系人手机1='" & SqlText(Gysxx.Lxr(0).Sj) & "'"
            SqlStr &= "  ,联系人qq1='" & SqlText(Gysxx.Lxr(0).Qq) & "'"
            SqlStr &= "  ,联系人email1='" & SqlText(Gysxx.Lxr(0).Email) & "'"
            SqlStr &= "  ,联系人2='" & SqlText(Gysxx.Lxr(1).Xm) & "'"
            SqlStr &= "  ,联系人职务2='" & SqlText(Gysxx.Lxr(1).Zw) & "'"
            SqlStr &= "  ,联系人电话2='" & SqlText(Gysxx.Lxr(1).Dh) & "'"
            SqlStr &= "  ,联系人手机2='" & SqlText(Gysxx.Lxr(1).Sj) & "'"
            SqlStr &= "  ,联系人qq2='" & SqlText(Gysxx.Lxr(1).Qq) & "'"
            SqlStr &= "  ,联系人email2='" & SqlText(Gysxx.Lxr(1).Email) & "'"
            SqlStr &= "  ,联系人3='" & SqlText(Gysxx.Lxr(2).Xm) & "'"
            SqlStr &= "  ,联系人职务3='" & SqlText(Gysxx.Lxr(2).Zw) & "'"
            SqlStr &= "  ,联系人电话3='" & SqlText(Gysxx.Lxr(2).Dh) & "'"
            SqlStr &= "  ,联系人手机3='" & SqlText(Gysxx.Lxr(2).Sj) & "'"
            SqlStr &= "  ,联系人qq3='" & SqlText(Gysxx.Lxr(2).Qq) & "'"
            SqlStr &= "  ,联系人email3='" & SqlText(Gysxx.Lxr(2).Email) & "'"
            If Sou_Gysbh <> "" Then
                SqlStr &= "  where [供应商编号]='" & SqlText(Sou_Gysbh) & "'"
            Else
                SqlStr &= "  where [供应商]='" & SqlText(Sou_Gysmc) & "'"
            End If

            CNmain.RunSql(SqlStr.ToString)


            ' When the number changed, rows in other tables that hold the old number are moved to
            ' the new one inside the same transaction, so history stays attached to the supplier.
            If Sou_Gysbh.ToUpper <> Gysxx.gysbh.ToUpper Then
                Dim Tmptab(100) As String
                ' Tmptab is filled from index 1 and the loop runs from 1 to N, so slot 0 is never
                ' used; N is the shared class field that Gys_Del fills the same way.
                N = 0
                N += 1
                Tmptab(N) = "book进货折扣"      '商品的各供应商进货折扣表
                N += 1
                Tmptab(N) = "进货总表"          '进货总表
                N += 1
                Tmptab(N) = "进货待审核单总表"  '进货待审核单总表
                N += 1
                Tmptab(N) = "结帐表_供应商"      '结帐表_供应商
                '更改所有表相应的供应商编号
                For i = 1 To N
                    SqlStr = "update [" & Tmptab(i) & "] set [供应商编号]='" & SqlText(Gysxx.gysbh) & "' where [供应商编号]='" & SqlText(Sou_Gysbh) & "'"
                    CNmain.RunSql(SqlStr.ToString)
                Next
                '付款单以下
                SqlStr = "update [付款单] set [单位类型_单位编号]='" & SqlText(Gysxx.gysbh) & "' where [单位类型_单位编号]='" & SqlText(Sou_Gysbh) & "' and [单位类型]='供应商'"
                CNmain.RunSql(SqlStr.ToString)
                ' 付款单 rows move only where 单位类型 is 供应商, and 库存动态表 rows only for the business type
                ' YwDj_Type.Jh_zsd, so rows with the same number that belong to other kinds of
                ' party stay as they are.
                SqlStr = "update [库存动态表] set [单位编号]='" & SqlText(Gysxx.gysbh) & "' where [单位编号]='" & SqlText(Sou_Gysbh) & "' and [业务]='" & YwDj_Type.Jh_zsd & "'"
                CNmain.RunSql(SqlStr.ToString)
                '小程序登录帐号
                SqlStr = "update [微信小程序客户供应商登录] set [单位编号]='" & SqlText(Gysxx.gysbh) & "',[单位名称]='" & SqlText(Gysxx.gysmc) & "' where [单位编号]='" & SqlText(Sou_Gysbh) & "' and [身份类型]='" & YwDj_DwType.Gys & "'"
                ' The login table gets the new number and the new name together, for rows whose
                ' 身份类型 is YwDj_DwType.Gys.
                CNmain.RunSql(SqlStr.ToString)
            End If

            ' Runs after the number cascade and finds 库存动态表 rows by the new number, so it also
            ' reaches rows moved to that number just above.
            If Sou_Gysmc.ToUpper <> Gysxx.gysmc.ToUpper Then
                SqlStr = "update [库存动态表] set  [单位名称]='" & SqlText(Gysxx.gysmc) & "' where [单位编号]='" & SqlText(Gysxx.gysbh) & "' and [业务]='" & YwDj_Type.Jh_zsd & "'"
                CNmain.RunSql(SqlStr.ToString)
                ' bookinfo holds the supplier name in 其它属性2 and is matched by the old name text,
                ' not by number.
                SqlStr = "update [bookinfo] set  [其它属性2]='" & SqlText(Gysxx.gysmc) & "' where [其它属性2]='" & SqlText(Sou_Gysmc) & "'"
                CNmain.RunSql(SqlStr.ToString)
                '小程序登录帐号
                SqlStr = "update [微信小程序客户供应商登录] set  [单位名称]='" & SqlText(Gysxx.gysmc) & "' where [单位名称]='" & SqlText(Sou_Gysmc) & "' and [身份类型]='" & YwDj_DwType.Gys & "'"
                CNmain.RunSql(SqlStr.ToString)
            End If

            '更新期初库存单据 
            If LOA_Int_qcjz_flag = 1 Then
                ' Both the old and the new number are passed so the opening-balance record can
                ' follow a renumbered supplier; the amount is whatever Gysxx.Zje holds, since this
                ' method does not change amounts.
                If Not Gys_Save_qc_dj(Sou_Gysbh, Gysxx.gysbh, Gysxx.Zje) Then
                    GoTo errproc
                End If
            End If
            CNmain.Commit()
            MsgBox("供应商更改成功！", MsgBoxStyle.Information)
            Return True
' Reached only through the GoTo above; it rolls back every statement of the edit and returns False
' without a message.
errproc:
            CNmain.Rollback()
            Return False
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("更改失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 重算供应商欠款
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Sys_re_creat_yfk() As Boolean
        Dim Tmp_Dr_AAA As OleDb.OleDbDataReader = Nothing          '用于读的数据集
        Try

            ' The balance 总金额-已付款-已预付-总去零 is computed in SQL for every supplier, e.g.
            ' 1000-300-200-50 gives 450 as 金额.
            CNmain.RunSql("select 供应商编号,总金额-已付款-已预付-总去零 as 金额 from 供应商信息  ", Tmp_Dr_AAA)
            Do While Tmp_Dr_AAA.Read
                ' The same number is passed as both old and new key; the first False stops the
                ' loop, and suppliers handled before it are not undone since no transaction is
                ' opened here.
                If Not Set_GYS_QCJE(Tmp_Dr_AAA("供应商编号"), Tmp_Dr_AAA("供应商编号"), Tmp_Dr_AAA("金额")) Then
                    Return False
                End If
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("系统重建供应商欠款失败" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(Tmp_Dr_AAA) Then Tmp_Dr_AAA.Close()
        End Try

    End Function
    ''' <summary>
    ''' 开始设定期初欠款
    ''' </summary>
    ''' <param name="Sougysbh">原供应商编号</param>
    ''' <param name="gysbh">供应商编号</param>
    ''' <param name="QCJE">期初金额</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Set_GYS_QCJE(ByVal Sougysbh As String, ByVal gysbh As String, ByVal QCJE As Decimal) As Boolean
        Try
            ' Adds only the message box for exceptions thrown by Gys_Save_qc_dj and passes its
            ' False through unchanged.
            If Not Gys_Save_qc_dj(Sougysbh, gysbh, QCJE) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("供应商设置期初金额有误！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 供应商金额变更
    ''' </summary>
    ''' <param name="gysbh">供应商编号</param>
    ''' <param name="Zje">总金额变更额</param>
    ''' <param name="Zfk">已付款变更额</param>
    ''' <param name="Zys">已预付变更额</param>
    ''' <param name="Zql">总去零变更额</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Je_Chg(ByVal gysbh As String, _
                               ByVal Zje As Decimal, _
                               ByVal Zfk As Decimal, _
                               ByVal Zys As Decimal, _
                               ByVal Zql As Decimal) As Boolean
        ' All four arguments are deltas added to the stored totals, not new totals; a negative
        ' value lowers a total.
        If gysbh = "" Then
            Return False
        End If
        ' All-zero deltas succeed without a query.
        If Zje = 0 And Zfk = 0 And Zys = 0 And Zql = 0 Then
            Return True
        End If
        Try
            '更改供应商信息
            SqlStr = "update [供应商信息] set [总金额]=[总金额] + " & CStr(Zje) & ",[已付款]=[已付款] + " & CStr(Zfk) & ",[已预付]=[已预付] + " & CStr(Zys) & ",[总去零]=[总去零] + " & CStr(Zql) & " where [供应商编号]='" & SqlText(gysbh) & "'"
            Dim RecordAff As Integer
            ' Example: Zje 500 and Zfk 200 raise 总金额 by 500 and 已付款 by 200, so the derived payable
            ' rises by 300.
            CNmain.RunSql(SqlStr.ToString, RecordAff)
            ' RecordAff, as filled by RunSql, counts the changed rows; zero means no supplier has
            ' this number, reported as False without a message.
            If RecordAff > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox("供应商总金额变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 取得供应商的各项金额
    ''' </summary>
    ''' <param name="gysbh"></param>
    ''' <param name="Ret_Zje"></param>
    ''' <param name="Ret_fkje">已付款</param>
    ''' <param name="Ret_yfje">已预付</param>
    ''' <param name="Ret_qlje">已去零</param>
    ''' <param name="Ret_yfzk">应付款</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_Gys_Je(ByVal gysbh As String, _
                               ByRef Ret_Zje As Decimal, _
                               ByRef Ret_fkje As Decimal, _
                               ByRef Ret_yfje As Decimal, _
                               ByRef Ret_qlje As Decimal, _
                               ByRef Ret_yfzk As Decimal) As Boolean
        If gysbh = "" Then Return False
        Dim Dr As OleDb.OleDbDataReader = Nothing
        ' The outputs are zeroed first, so every False path leaves them at 0 rather than at the
        ' caller's earlier values.
        Ret_Zje = 0
        Ret_fkje = 0
        Ret_yfje = 0
        Ret_qlje = 0
        Ret_yfzk = 0

        Try
            SqlStr = "select 总金额,已付款,已预付,总去零 from [供应商信息]  where [供应商编号]='" & SqlText(gysbh) & "'"
            CNmain.RunSql(SqlStr.ToString, Dr)
            If Not Dr.HasRows Then Return False
            Dr.Read()
            ' Ret_yfzk is derived from these four columns the same way Gys_Read derives
            ' Gysxx.Zyif.
            Ret_Zje = OC_DbFiledVal_Ret_DecimalVal(Dr("总金额"))       '总金额
            Ret_fkje = OC_DbFiledVal_Ret_DecimalVal(Dr("已付款"))       '已付款
            Ret_yfje = OC_DbFiledVal_Ret_DecimalVal(Dr("已预付"))      '已预付
            Ret_qlje = OC_DbFiledVal_Ret_DecimalVal(Dr("总去零"))      '总去零
            '应付款
            Ret_yfzk = Ret_Zje - Ret_fkje - Ret_yfje - Ret_qlje
            Return True
        Catch ex As Exception
            MsgBox("读取供应商金额信息有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Dr) Then Dr.Close()
        End Try

    End Function
    ''' <summary>
    ''' 删除供应商
    ''' </summary>
    ''' <param name="gysbh">供应商编号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Gys_Del(ByVal gysbh() As String) As Boolean
        ' The employee permission 删除供应商 is checked before anything else; without it nothing is
        ' deleted.
        If (Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("删除供应商", True, "")) Then
            Return False
        End If
        ' A zero-length array means nothing was selected; GetUpperBound(0) is -1 for it.
        If gysbh.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个供应商！", MsgBoxStyle.Information)
            Return False
        End If
        ' Deletion touches only 供应商信息 and book进货折扣; unlike Gys_Chg, rows in bills, payments and
        ' stock tables keep the deleted number.
        Dim Tmptab(100) As String
        N = 0
        N += 1
        Tmptab(N) = "供应商信息"
        N += 1
        Tmptab(N) = "book进货折扣"      '商品的各供应商进货折扣表
        ' All numbers are deleted in one transaction: a failed opening-balance save or any
        ' exception rolls back every deletion in the batch.
        CNmain.BeginTransaction()
        Try
            For j = 0 To gysbh.GetUpperBound(0)
                For i = 1 To N
                    SqlStr = "delete * from  [" & Tmptab(i) & "]  where [供应商编号]='" & SqlText(gysbh(j)) & "'"
                    CNmain.RunSql(SqlStr.ToString)
                Next
                If LOA_Int_qcjz_flag = 1 Then
                    ' The deleted supplier's opening balance is saved as 0, with the same number
                    ' as old and new key.
                    If Not Gys_Save_qc_dj(gysbh(j), gysbh(j), 0) Then
                        CNmain.Rollback()
                        Return False
                    End If
                End If
            Next
            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("删除供应商出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 检测 供应商编号是否已存在
    ''' </summary>
    ''' <param name="gysbh"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Check_Exist_Gysbh(ByVal gysbh As String) As Boolean
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Try
            ' Nothing counts as not existing; an empty string is still queried.
            If IsNothing(gysbh) Then Return False
            SqlStr = "select 供应商编号 from [供应商信息] where [供应商编号]='" & SqlText(gysbh) & "'"
            CNmain.RunSql(SqlStr.ToString, Tmp_DR)
            ' Existence is decided by HasRows alone; no row is read.
            If Not Tmp_DR.HasRows Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("检测供应商编号是否存在的操作:出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' A query error is shown and then reported as not existing, which callers such as
            ' Gys_Add treat like an unused number.
            Return False
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' 检测 供应商名称是否已存在
    ''' </summary>
    ''' <param name="gysmc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Check_Exist_Gysmc(ByVal gysmc As String) As Boolean
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Try
            If IsNothing(gysmc) Then Return False
            ' An exact = match on 供应商 as the database compares it; Option Compare Text applies
            ' only to VB comparisons, not inside the SQL.
            SqlStr = "select 供应商 from [供应商信息] where [供应商]='" & SqlText(gysmc) & "'"
            CNmain.RunSql(SqlStr.ToString, Tmp_DR)
            If Not Tmp_DR.HasRows Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("检测供应商是否存在的操作:出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' 从供应商信息表中读取未停用供应商的编号与名称
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_gysxx_To_structBhMc() As ComboboxBhMc.Struct_BhMc()
        Dim Rn As Integer = -1
        Dim TmpndataDr() As ComboboxBhMc.Struct_BhMc = Nothing
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Try
            ' Only suppliers with 停用 false are listed, sorted by name.
            SqlStr = "select [供应商编号],[供应商] " & _
                     " from [供应商信息] where 停用=false " & _
                     " order by 供应商"
            CNmain.RunSql(SqlStr.ToString, Tmp_DR)
            ' With no rows the result is still a one-element array holding empty Bh and Mc, so
            ' element 0 can be read without a length check; the Catch returns the same shape.
            If Not Tmp_DR.HasRows Then
                ReDim TmpndataDr(0)
                TmpndataDr(0).Bh = ""
                TmpndataDr(0).Mc = ""
            Else
                Do While Tmp_DR.Read
                    Rn += 1
                    ReDim Preserve TmpndataDr(Rn)
                    ' ToString turns null columns into empty strings here, instead of the
                    ' OC_DbFiledVal helpers used elsewhere.
                    TmpndataDr(Rn).Bh = Tmp_DR.Item("供应商编号").ToString()
                    TmpndataDr(Rn).Mc = Tmp_DR.Item("供应商").ToString()
                Loop
            End If
            Return TmpndataDr

        Catch ex As Exception
            MsgBox("读取供应商信息到数组失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ReDim TmpndataDr(0)
            TmpndataDr(0).Bh = ""
            TmpndataDr(0).Mc = ""
            Return TmpndataDr
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
        End Try
    End Function
    ''' <summary>
    ''' 增加供应商窗口
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function OPEN_window_GYS_Add() As Boolean
        ' frmgys is built with an empty number and set to 增加供应商; if Set_Window_Work_State refuses,
        ' the form is disposed and False returned.
        Dim window As New frmgys("")         '使用这个有参的模块作窗体
        If Not window.Set_Window_Work_State("增加供应商") Then
            window.Dispose()
            Return False
        End If
        window.ShowDialog()
        ' SysVal_read for 供应商 runs after the dialog closes whether or not anything was saved, and
        ' True is returned in both cases.
        SysVal_read("供应商")
        Return True
    End Function

    ''' <summary>
    ''' 查看更改供应商窗口
    ''' </summary>
    ''' <param name="bh">供应商编号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function OPEN_window_GYS_Look(ByVal bh As String) As Boolean
        If IsNothing(bh) Or bh = "" Then
            bh = ""
        End If
        Dim window As New frmgys(bh)
        Dim openstr As String = "查看供应商"
        ' Users holding the 更改供应商 permission get the 更改供应商 state, all others 查看供应商.
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("更改供应商", False, "") Then
            openstr = "更改供应商"
        End If
        If Not window.Set_Window_Work_State(openstr) Then
            window.Dispose()
            Return False
        End If
        window.ShowDialog()
        Return True
    End Function

    ''' <summary>
    ''' 选择编号，名称,赋值给参数编号，名称
    ''' </summary>
    ''' <param name="cmbbh"></param>
    ''' <param name="Cmbmc"></param>
    ''' <remarks></remarks>
    Public Function cmb_Select_bh_mc(ByRef cmbbh As ComboBox, ByRef Cmbmc As ComboBox) As Boolean
        Dim Bh As String = ""
        Dim Mc As String = ""
        '查看窗口
        Dim Select_Window As New frmgys_Find
        ' The find form is opened in 单选 mode, and only element 0 of its selected number and name
        ' arrays is used.
        If Not Select_Window.Set_Window_Work_State("单选") Then
            Select_Window.Dispose()
            Return False
        End If
        Select_Window.WindowState = System.Windows.Forms.FormWindowState.Normal
        If Select_Window.ShowDialog() = DialogResult.OK Then
            Bh = Select_Window.Select_gys_2(0)
            Mc = Select_Window.Select_gysmc_2(0)
            ' Both combo boxes are set from the same selected entry; on Cancel they keep their
            ' previous text.
            cmbbh.Text = Bh
            Cmbmc.Text = Mc
            Select_Window.Dispose()
            Return True
        Else
            Select_Window.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' 取某日的此供应商期初应付款
    ''' </summary>
    ''' <param name="gysbh"></param>
    ''' <param name="Rq">取得此日的期初应付日期,</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_gys_yfk(ByVal gysbh As String, ByVal Rq As DateTime) As Decimal
        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim Ret_销售金额 As Decimal = 0D
        ' A local SqlStr hides the class field, so this method leaves the shared buffer alone.
        Dim SqlStr As String
        Dim Tmp_Str_Byd As String
        Dim Tmp_Str_Byd_dj_QM As String
        Dim jz_date As DateTime
        Try
            ' LOA_Int_sqjc_comput_mode 0 works forward from the last closing before Rq; any other
            ' value works backward from the current totals in 供应商信息.
            If LOA_Int_sqjc_comput_mode = 0 Then
                '取结帐日期
                jz_date = Get_Jz_Date(Rq)
                '***************************
                '首先加上结帐表上的金额 
                If jz_date = Rq.AddSeconds(-1) Then      '如果取的日期就是结帐日期,只取结帐表上的就行了
                    ' When the closing date is exactly one second before Rq, the closing balance
                    ' in 结帐表_供应商 is the whole answer and no payment rows are added.
                    SqlStr = "select 供应商编号,结余金额 from 结帐表_供应商 where 结帐日期=###" & jz_date.ToString(OC_format_DateTime) & "### and 供应商编号='" & SqlText(gysbh) & "'"
                    If Not IsNothing(Rdr) Then Rdr.Close()
                    CNmain.RunSql(SqlStr, Rdr)
                    If Rdr.HasRows Then
                        Rdr.Read()
                        Ret_销售金额 += OC_DbFiledVal_Ret_DecimalVal(Rdr("结余金额"))
                    End If
                Else
                    '取不是1900年套再取加上动态的金额
                    If jz_date <> OC_Min_Date Then
                        '如果取的日期不是结帐日期，则只拿结帐日期到被选日期的单据计算
                        Tmp_Str_Byd = "select 供应商编号,结余金额  "
                        ' A real closing date exists: start from its 结余金额 and add the bills dated
                        ' after the closing and before Rq.
                        Tmp_Str_Byd &= " from 结帐表_供应商 "
                        SqlStr = Tmp_Str_Byd & " where 结帐日期=###" & jz_date.ToString(OC_format_DateTime) & "### and 供应商编号='" & SqlText(gysbh) & "'"
                        If Not IsNothing(Rdr) Then Rdr.Close()
                        CNmain.RunSql(SqlStr, Rdr)
                        If Rdr.HasRows Then
                            Rdr.Read()
                            Ret_销售金额 += OC_DbFiledVal_Ret_DecimalVal(Rdr("结余金额"))
                        End If

                        ' Each 付款单 row adds 单据金额 minus 付款金额, 去零金额 and 从预付款中扣除, skipping rows
                        ' marked YwDj_Zt.ZFDJ; e.g. 500, 200, 10 and 40 add 250.
                        Tmp_Str_Byd_dj_QM = "select  sum(单据金额-付款金额-去零金额-从预付款中扣除) as 动态金额  "
                        Tmp_Str_Byd_dj_QM &= " from  付款单 "
                        ' Both ends of the date range are exclusive, so bills dated exactly at the
                        ' closing time or at Rq are left out.
                        SqlStr = Tmp_Str_Byd_dj_QM & " where 日期 > ###" & jz_date.ToString(OC_format_DateTime) & "### and 日期< ###" & Rq.ToString(OC_format_DateTime) & "###"
                        SqlStr = SqlStr & " and 单位类型='供应商' and 单位类型_单位编号= '" & SqlText(gysbh) & "'"
                        SqlStr = SqlStr & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                        If Not IsNothing(Rdr) Then Rdr.Close()
                        CNmain.RunSql(SqlStr, Rdr)
                        If Rdr.HasRows Then
                            Rdr.Read()
                            Ret_销售金额 += OC_DbFiledVal_Ret_DecimalVal(Rdr("动态金额"))
                        End If

                    Else

                        '如果是1900年,要用1900年开始取动态金额(因为1900后边有月结的金额！
                        Tmp_Str_Byd_dj_QM = "select  sum(单据金额-付款金额-去零金额-从预付款中扣除) as 动态金额  "
                        ' No closing exists, shown by OC_Min_Date, so all non-void bills dated
                        ' before Rq are summed from the beginning.
                        Tmp_Str_Byd_dj_QM &= " from  付款单 "
                        SqlStr = Tmp_Str_Byd_dj_QM & " where  日期< ###" & Rq.ToString(OC_format_DateTime) & "###"
                        SqlStr = SqlStr & " and 单位类型='供应商' and 单位类型_单位编号= '" & SqlText(gysbh) & "'"
                        SqlStr = SqlStr & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                        If Not IsNothing(Rdr) Then Rdr.Close()
                        CNmain.RunSql(SqlStr, Rdr)
                        If Rdr.HasRows Then
                            Rdr.Read()
                            Ret_销售金额 += OC_DbFiledVal_Ret_DecimalVal(Rdr("动态金额"))
                        End If
                    End If

                End If
            Else
                Dim SqlBuffer_累计退货金额 As String = ""
                Dim SqlBuffer_累计销售金额 As String = ""

                ' Backward mode sums the bills dated on or after Rq and subtracts them from the
                ' stored balance; here each row counts 单据金额-付款金额-去零金额.
                SqlBuffer_累计退货金额 = "select 单位类型_单位编号 as 供应商编号,sum(单据金额-付款金额-去零金额) as 付款单金额  "
                SqlBuffer_累计退货金额 &= " from 付款单 "
                SqlBuffer_累计退货金额 &= " where  日期>= ###" & Rq.ToString(OC_format_DateTime) & "###"
                SqlBuffer_累计退货金额 &= " and  单位类型='供应商' "
                SqlBuffer_累计退货金额 &= " and 单位类型_单位编号='" & SqlText(gysbh) & "'"
                SqlBuffer_累计退货金额 = SqlBuffer_累计退货金额 & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                SqlBuffer_累计退货金额 &= " group by 单位类型_单位编号 "

                ' Access uses iif(ISNULL(...)) to take the plain balance when the left join found
                ' no bills; other databases use ISNULL(a, b), which falls back to b when the
                ' subtraction is null for the same reason.
                If LOC_Str_DbType = "access" Then
                    SqlBuffer_累计销售金额 = "select kh.供应商编号, kh.供应商, ( iif(ISNULL(fkd.付款单金额),kh.总金额-kh.已付款-kh.已预付-kh.总去零,kh.总金额-kh.已付款-kh.已预付-kh.总去零-fkd.付款单金额))    as 上期结存金额 "
                Else
                    SqlBuffer_累计销售金额 = "select kh.供应商编号, kh.供应商, ( ISNULL(kh.总金额-kh.已付款-kh.已预付-kh.总去零-fkd.付款单金额,kh.总金额-kh.已付款-kh.已预付-kh.总去零 )  )      as 上期结存金额 "
                End If

                SqlBuffer_累计销售金额 &= " from 供应商信息 as kh left join (" & SqlBuffer_累计退货金额 & ") as fkd on kh.供应商编号=fkd.供应商编号"
                SqlStr = SqlBuffer_累计销售金额 & " where kh.供应商编号='" & SqlText(gysbh) & "'"

                CNmain.RunSql(SqlStr, Rdr)
                ' Example: a stored balance of 800 with 300 of net bills on or after Rq gives 500
                ' as the balance owed at Rq.
                If Rdr.HasRows Then Rdr.Read() : Ret_销售金额 += OC_DbFiledVal_Ret_DecimalVal(Rdr("上期结存金额"))

            End If

            Return Ret_销售金额
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Errors show a message and return 0, the same value as a zero balance.
            Return 0D
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()
            ' Prompt_Proc_Close runs on every exit path of this method.
            Prompt_Proc_Close()
        End Try
    End Function
    ''' <summary>
    ''' 获取根据供应商目前最大编号,获得供应商的新编号
    ''' </summary>
    ''' <param name="gyslb">供应商类别,可以为空</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_gys_New_gysbh(ByVal gyslb As String) As String
        Dim Tmp_Dr As OleDb.OleDbDataReader = Nothing
        Dim Tmp_MaxBh As String = ""      '最大编号
        Dim Tmp_NewBh As String = ""      '新编号
        Try
            ' The highest number comes from a descending text sort, optionally within one
            ' category; as text, G99 sorts above G100, so numbers of mixed length may not give the
            ' numeric maximum.
            SqlStr = "select top 1 供应商编号 from [供应商信息] "
            If gyslb <> "" Then
                SqlStr &= " where 类别='" & SqlText(gyslb) & "'"
            End If
            SqlStr &= " order by 供应商编号 desc"
            CNmain.RunSql(SqlStr.ToString, Tmp_Dr)
            If Not Tmp_Dr.HasRows Then
                If gyslb <> "" Then
                    MessageBox.Show("在类别 " & gyslb & " 里没能找到一个供应商，因此不能从上一个供应商计算得出新的编号！")
                Else
                    MessageBox.Show("没能找到一个供应商，因此不能从上一个供应商计算得出新的编号！")
                End If
                ' An empty result means no number was produced; the message names the category
                ' when one was given.
                Return ""
            End If
            Tmp_Dr.Read()
            Tmp_MaxBh = OC_DbFiledVal_Ret_StrVal(Tmp_Dr("供应商编号")).Trim
            ' OC_Bh_Add_1 returning its input unchanged is the sign that no new number could be
            ' made; the messages below tie that to a number not ending in digits.
            Tmp_NewBh = OC_Bh_Add_1(Tmp_MaxBh)
            If Tmp_MaxBh = Tmp_NewBh Then       '说明最大号不能产生新的号码,从提示取消
                If gyslb <> "" Then
                    MessageBox.Show("在类别 " & gyslb & " 里搜索到的最大编号 " & Tmp_MaxBh & " 的后面不是数字，不能生成新编号！")
                Else
                    MessageBox.Show("搜索到的最大编号 " & Tmp_MaxBh & " 的后面不是数字，不能生成新编号！")
                End If
                Return ""
            End If
            Return Tmp_NewBh
        Catch ex As Exception
            MsgBox("获取新供应商编号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(Tmp_Dr) Then Tmp_Dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' 选择一个供应商编号
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Select_Bh() As String
        Dim Select_Window As New frmgys_Find
        If Not Select_Window.Set_Window_Work_State("单选") Then
            Select_Window.Dispose()
            Return ""
        End If
        Select_Window.WindowState = System.Windows.Forms.FormWindowState.Normal
        ' Checked after Set_Window_Work_State so a form already closed or disposed is not shown.
        If Select_Window Is Nothing OrElse Select_Window.IsDisposed Then
            Return ""                  '已点了关闭钮
        End If
        If Select_Window.ShowDialog() = DialogResult.OK Then
            ' Only the first selected number is returned, and the form is disposed on both
            ' outcomes.
            Dim Ret As String = Select_Window.Select_gys_2(0)
            Select_Window.Dispose()
            Return Ret
        Else
            Select_Window.Dispose()
            Return ""
        End If
    End Function

    ''' <summary>
    ''' 选择一个供应商名称
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Select_Mc() As String
        Dim Select_Window As New frmgys_Find
        If Not Select_Window.Set_Window_Work_State("单选") Then
            Select_Window.Dispose()
            Return ""
        End If
        Select_Window.WindowState = System.Windows.Forms.FormWindowState.Normal
        If Select_Window Is Nothing OrElse Select_Window.IsDisposed Then
            Return ""                  '已点了关闭钮
        End If
        If Select_Window.ShowDialog() = DialogResult.OK Then
            ' Same flow as Select_Bh but returns element 0 of the selected names.
            Dim Ret As String = Select_Window.Select_gysmc_2(0)
            Select_Window.Dispose()
            Return Ret
        Else
            Select_Window.Dispose()
            Return ""
        End If
    End Function

    ''' <summary>
    ''' 窗体可由此获取上单应付与累计欠款
    ''' </summary>
    ''' <param name="gysbh">
    ''' </param>
    ''' <param name="Djbh">
    ''' </param>
    ''' <param name="qk1">
    ''' </param>
    ''' <param name="qk2">
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_Sqqk(ByVal gysbh As String, ByVal Djbh As String, ByRef qk1 As Label, ByRef qk2 As Label) As String
        Dim Zje, 已付, 已预付, 已零, 欠款 As Decimal
        ' Both labels are cleared and qk1 reset to black with an empty Tag first, so no text from
        ' a previous supplier remains, even after an early return.
        qk1.Text = ""
        qk2.Text = ""
        qk1.ForeColor = Color.Black
        qk1.Tag = ""
        Dim Rdr As OleDb.OleDbDataReader = Nothing
        Dim Sql As String = ""
        Try
            ' The return value is the empty Sql string on every path; the results reach the caller
            ' only through the two labels.
            If gysbh = "" Or Djbh = "" Then
                Return Sql
            End If
            ' Get_Gys_Je fills 欠款 with 总金额-已付款-已预付-总去零; if its lookup fails it leaves 欠款 at 0, so
            ' qk2 then shows zero.
            Get_Gys_Je(gysbh, Zje, 已付, 已预付, 已零, 欠款)
            ' The previous bill is the valid (YwDj_Zt.YXDJ) 进货总表 row for this supplier with the
            ' largest 单据编号 below Djbh, compared as text.
            CNmain.RunSql("select top 1 单据编号,日期,应付款  from 进货总表 where 单据编号 < '" & SqlText(Djbh) & "' and 供应商编号='" & SqlText(gysbh) & "' and 作废='" & YwDj_Zt.YXDJ & "' order by 单据编号 desc", Rdr)
            If Rdr.HasRows Then
                Rdr.Read()
                qk1.Text = "上单:" & Rdr.Item("单据编号").ToString & "，应付:" & CDec(Rdr.Item("应付款")).ToString(LOA_Str_dj_xsd) & " 【点击查看】"
                qk1.ForeColor = Color.Blue
                ' The previous bill number is kept in Tag, and the blue colour marks qk1 as the
                ' clickable link.
                qk1.Tag = Rdr.Item("单据编号").ToString
            End If
            qk2.Text = "累计:" & 欠款.ToString(LOA_Str_dj_xsd) & "元"

            Return Sql

        Catch
            ' Any error leaves the labels as already set and returns the same empty string.
            Return Sql
        Finally
            If Not IsNothing(Rdr) Then Rdr.Close()
        End Try
    End Function

    ''' <summary>
    ''' 检查供应商是否停用
    ''' </summary>
    ''' <param name="gysbh">供应商编号</param>
    ''' <returns>true: 停用;false:没停用</returns>
    ''' <remarks></remarks>
    Public Function Check_Stop_gysbh_FLag(ByVal gysbh As String) As Boolean
        Dim Tmp_DR As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 停用 from [供应商信息] where [供应商编号]='" & SqlText(gysbh) & "'"
            CNmain.RunSql(SqlStr.ToString, Tmp_DR)
            ' A missing supplier counts as not stopped, as does a query error after its message
            ' box.
            If Not Tmp_DR.HasRows Then
                Return False
            End If
            Tmp_DR.Read()
            Return OC_DbFiledVal_Ret_BooleanVal(Tmp_DR.Item("停用"))        '停用
        Catch ex As Exception
            MsgBox("检测供应商是否停用失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Tmp_DR) Then Tmp_DR.Close()
        End Try
    End Function


#End Region
End Class
