Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyRunTimes
Imports WindowsApplication1.ExcelProc
Imports WindowsApplication1.MyYgxx

''' <summary>
''' Khxx is the one working record that KH_Read fills and that KH_Add, KH_Chg, Check_info and
''' KH_Add_To_Out read. Callers set its fields, then call one of these methods. The structure's
''' fields map one to one onto the columns of [客户信息]. The import and export paths reuse the same
''' record for each row in turn, so after any of them runs, Khxx holds whichever customer was
''' handled last.
''' </summary>
Public Class Class_Kh
    ''' <summary>
    ''' Every method that queries the database shares this one text buffer, and each method rebuilds
    ''' it from the start before it runs. Methods that call other methods of this class, such as
    ''' KH_Add calling Check_Exist_Khbh or SetAndRet_New_KhLsh calling Get_New_KhLsh, only start
    ''' building their own statement after those calls return. That order keeps the callee from
    ''' overwriting text the caller is still putting together.
    ''' </summary>
    Private SqlStr As String = ""
    Private Dt As New DataTable
    ''' <summary>
    ''' N is a shared counter of how many table names KH_Chg and KH_Del have put into their local
    ''' CNdbjh_type arrays. Each of those methods resets it to 0 before filling its array from index
    ''' 1.
    ''' </summary>
    Private N As Integer
    ''' <summary>
    ''' Khxx_From_In_Struct is the buffer the two file readers fill, one element per imported row.
    ''' 从文件导入客户 then copies each element into Khxx in turn, so that KH_Add can insert it.
    ''' </summary>
    Public Khxx As _Kh, Khxx_From_In_Struct() As _Kh

    Public Structure _Kh
        Dim Khbh As String                  '客户编号
        Dim Khmc As String                  '客户名称
        Dim Dh As String                    '电话   任意 ，中划线“-”，空格，
        Dim Sj As String                    '手机
        Dim Cz As String                    '传真
        Dim Email As String                 'Email
        Dim Http As String                  'Http
        Dim qq As String                    'Qq
        Dim Yb As String                    '邮编
        Dim Dz As String                    '地址
        Dim Khh0 As String                  '开户行
        Dim Khh1 As String                  '开户行
        Dim Khh2 As String                  '开户行
        Dim Khh3 As String                  '开户行
        Dim Zh0 As String                   '帐号
        Dim Zh1 As String                   '帐号
        Dim Zh2 As String                   '帐号
        Dim Zh3 As String                   '帐号
        Dim Sh As String                    '税号
        Dim Lsh As Integer                  '流水号（当日排序）
        Dim Use_flag As Integer             '是否有效
        Dim Qkqx As Integer                 '欠款期限（月）
        Dim Qksx As Decimal                 '欠款上限
        Dim Lb As String                    '类别
        Dim Jsfs As String                  '货款结算方式
        Dim Fhfs As String                  '发货方式
        Dim Bz As String                    '备注
        Dim Jyfw As String                  '经营范围
        Dim StoreName As String             '门店名称
        Dim Xydj As String                  '信用等级
        Dim Zje As Decimal                  '总金额
        Dim Zsk As Decimal                  '已收款
        Dim ZyUs As Decimal                 '已预收
        Dim Zyis As Decimal                 '总余收（主表，不含未审核单），已知值=总金额，已收款，已预收，总去零
        Dim Zql As Decimal                  '总去零
        Dim Dj_Val_type As String           '单价取值（批发折扣1、批发折扣2、批发折扣3、批发折扣4、零售折扣1、批价1、批价2、批价3、批价4）
        Dim Dj_Val_Yxjy As String           '优先使用记忆的单价
        Dim Stop_Flag As Boolean            '停用
        ''' <summary>
        ''' KH_Init sizes this array as Lxr(3), which gives four slots. Only slots 0 to 2 are read
        ''' from or written to the 联系人1..3 column groups. KH_Add, KH_Chg and KH_Add_To_Out all index
        ''' 0 to 2, so any Khxx assigned from outside must carry at least three elements here.
        ''' </summary>
        Dim Lxr() As _Lxh                   '联系人
    End Structure

    Public Structure _Lxh
        Dim Xm As String                    '姓名
        Dim Zw As String                    '职务
        Dim Dh As String                    '电话   任意 ，中划线“-”，空格，
        Dim Sj As String                    '手机
        Dim Qq As String                    'Qq
        Dim Email As String                 'Email
    End Structure

    ''' <summary>
    ''' The constructor initialises Khxx so that its Lxr array exists before any caller sets contact
    ''' fields or calls KH_Add or KH_Chg. Those methods index Lxr(0) to Lxr(2) without checking it
    ''' first.
    ''' </summary>
    Sub New()
        KH_Init(Khxx)
    End Sub

    ''' <summary>
    ''' KH_Init resets a record to the values a new customer gets. All text fields become empty,
    ''' every Lxr slot is allocated and cleared, and the amounts and flags become zero or False. The
    ''' price rule defaults to "批发折扣1" with "是" for remembered prices, Lsh starts at 1, and
    ''' StoreName is set to the current store. The record is passed ByRef so that it can reset
    ''' either Khxx or one element of Khxx_From_In_Struct in place.
    ''' </summary>
    Sub KH_Init(ByRef Khxx As _Kh)
        Dim i As Integer
        Khxx.Khbh = ""
        Khxx.Khmc = ""
        ' ReDim without Preserve replaces any contact array the record already had, so contacts
        ' from an earlier customer cannot leak into the reset record.
        ReDim Khxx.Lxr(3)
        For i = 0 To Khxx.Lxr.GetUpperBound(0)
            Khxx.Lxr(i).Xm = ""
            Khxx.Lxr(i).Zw = ""
            Khxx.Lxr(i).Dh = ""
            Khxx.Lxr(i).Sj = ""
            Khxx.Lxr(i).Qq = ""
            Khxx.Lxr(i).Email = ""
        Next i
        Khxx.Dh = ""
        Khxx.Sj = ""
        Khxx.Cz = ""
        Khxx.Email = ""
        Khxx.Http = ""
        Khxx.qq = ""
        Khxx.Yb = ""
        Khxx.Dz = ""
        Khxx.Khh0 = ""
        Khxx.Khh1 = ""
        Khxx.Khh2 = ""
        Khxx.Khh3 = ""
        Khxx.Zh0 = ""
        Khxx.Zh1 = ""
        Khxx.Zh2 = ""
        Khxx.Zh3 = ""
        Khxx.Dj_Val_type = "批发折扣1"
        Khxx.Dj_Val_Yxjy = "是"
        Khxx.Sh = ""
        Khxx.Lsh = 1
        Khxx.Use_flag = 0
        Khxx.Qkqx = 0
        Khxx.Qksx = 0
        Khxx.Lb = ""
        Khxx.Jsfs = ""
        Khxx.Fhfs = ""
        Khxx.Bz = ""
        Khxx.Jyfw = ""
        Khxx.StoreName = OC_Curr_StoreName
        Khxx.Xydj = ""
        Khxx.Zje = 0
        Khxx.Zsk = 0
        Khxx.ZyUs = 0
        Khxx.Zyis = 0
        Khxx.Zql = 0
        Khxx.Stop_Flag = False
    End Sub

    ''' <summary>
    ''' KH_Read loads one customer into Khxx. It looks the customer up by code when Khbh is
    ''' non-empty, otherwise by name, and reads only the first matching row. Khxx is reset first, so
    ''' a False return (both keys empty, no match, or an error after its message box) leaves Khxx
    ''' holding defaults rather than the previous customer.
    ''' </summary>
    Public Function KH_Read(ByVal Khbh As String, ByVal Khmc As String) As Boolean
        KH_Init(Khxx)
        If Khbh = "" And Khmc = "" Then Return False
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            ' The code takes priority over the name: when both are given, the name is ignored
            ' entirely.
            If Khbh <> "" Then
                SqlStr = "select * from [客户信息] where [客户编号]='" & Khbh & "'"
            Else
                SqlStr = "select * from [客户信息] where [客户]='" & Khmc & "'"
            End If
            CNmain.RunSql(SqlStr.ToString, Dbr)
            ' When the query matches no row, the method returns here. The Finally block still
            ' closes the reader, and Khxx keeps the defaults set by KH_Init.
            If Not Dbr.HasRows Then Return False
            Dbr.Read()
            Khxx.Khbh = OC_DbFiledVal_Ret_StrVal(Dbr("客户编号"))
            Khxx.Khmc = OC_DbFiledVal_Ret_StrVal(Dbr("客户"))
            Khxx.Dh = OC_DbFiledVal_Ret_StrVal(Dbr("电话"))
            Khxx.Sj = OC_DbFiledVal_Ret_StrVal(Dbr("手机"))
            Khxx.Cz = OC_DbFiledVal_Ret_StrVal(Dbr("传真"))
            Khxx.Email = OC_DbFiledVal_Ret_StrVal(Dbr("email"))
            Khxx.Http = OC_DbFiledVal_Ret_StrVal(Dbr("http"))
            Khxx.qq = OC_DbFiledVal_Ret_StrVal(Dbr("qq"))
            Khxx.Yb = OC_DbFiledVal_Ret_StrVal(Dbr("邮编"))
            Khxx.Dz = OC_DbFiledVal_Ret_StrVal(Dbr("地址"))
            Khxx.Khh0 = OC_DbFiledVal_Ret_StrVal(Dbr("开户行1"))
            Khxx.Khh1 = OC_DbFiledVal_Ret_StrVal(Dbr("开户行2"))
            Khxx.Khh2 = OC_DbFiledVal_Ret_StrVal(Dbr("开户行3"))
            Khxx.Khh3 = OC_DbFiledVal_Ret_StrVal(Dbr("开户行4"))
            Khxx.Zh0 = OC_DbFiledVal_Ret_StrVal(Dbr("帐号1"))
            Khxx.Zh1 = OC_DbFiledVal_Ret_StrVal(Dbr("帐号2"))
            Khxx.Zh2 = OC_DbFiledVal_Ret_StrVal(Dbr("帐号3"))
            Khxx.Zh3 = OC_DbFiledVal_Ret_StrVal(Dbr("帐号4"))
            Khxx.Sh = OC_DbFiledVal_Ret_StrVal(Dbr("税号"))
            Khxx.Lsh = OC_DbFiledVal_Ret_IntegetVal(Dbr("客户流水号"))
            Khxx.Use_flag = OC_DbFiledVal_Ret_IntegetVal(Dbr("使用"))
            Khxx.Qkqx = OC_DbFiledVal_Ret_IntegetVal(Dbr("欠款期限"))
            Khxx.Qksx = OC_DbFiledVal_Ret_DecimalVal(Dbr("欠款上限"))
            Khxx.Lb = OC_DbFiledVal_Ret_StrVal(Dbr("类别"))
            Khxx.Jsfs = OC_DbFiledVal_Ret_StrVal(Dbr("货款结算方式"))
            Khxx.Fhfs = OC_DbFiledVal_Ret_StrVal(Dbr("发货方式"))
            Khxx.Jyfw = OC_DbFiledVal_Ret_StrVal(Dbr("经营范围"))
            Khxx.StoreName = OC_DbFiledVal_Ret_StrVal(Dbr("门店名称"))
            Khxx.Xydj = OC_DbFiledVal_Ret_StrVal(Dbr("信用等级"))
            '余收一定要在零值时才有效，零值表示单据未曾审核过
            Khxx.Zje = OC_DbFiledVal_Ret_DecimalVal(Dbr("总金额"))
            Khxx.Zsk = OC_DbFiledVal_Ret_DecimalVal(Dbr("已收款"))
            Khxx.ZyUs = OC_DbFiledVal_Ret_DecimalVal(Dbr("已预收"))
            Khxx.Zql = OC_DbFiledVal_Ret_DecimalVal(Dbr("总去零"))
            ' Zyis is not read from the database. It is derived as total minus received minus
            ' prepaid minus rounding-off. For example, 总金额 1000, 已收款 300, 已预收 100 and 总去零 5 give
            ' Zyis = 1000 - 300 - 100 - 5 = 595.
            Khxx.Zyis = Khxx.Zje - Khxx.Zsk - Khxx.ZyUs - Khxx.Zql
            Khxx.Dj_Val_type = OC_DbFiledVal_Ret_StrVal(Dbr("单价取值"))
            Khxx.Dj_Val_Yxjy = OC_DbFiledVal_Ret_StrVal(Dbr("优先使用记忆的单价"))
            Khxx.Stop_Flag = OC_DbFiledVal_Ret_BooleanVal(Dbr("停用"))
            Khxx.Bz = OC_DbFiledVal_Ret_StrVal(Dbr("备注"))
            ' The stored remark is turned into display form here. KH_Add and KH_Chg apply
            ' OC_Str_Rules_BZ_to_zy before writing, so the two helpers form a matched pair around
            ' the 备注 column.
            Khxx.Bz = OC_Str_Rules_BZ_to_char(Khxx.Bz)
            ' Only three contact groups exist as columns, so Lxr(3) keeps the empty values KH_Init
            ' gave it.
            Khxx.Lxr(0).Xm = OC_DbFiledVal_Ret_StrVal(Dbr("联系人1"))
            Khxx.Lxr(0).Zw = OC_DbFiledVal_Ret_StrVal(Dbr("联系人职务1"))
            Khxx.Lxr(0).Dh = OC_DbFiledVal_Ret_StrVal(Dbr("联系人电话1"))
            Khxx.Lxr(0).Sj = OC_DbFiledVal_Ret_StrVal(Dbr("联系人手机1"))
            Khxx.Lxr(0).Qq = OC_DbFiledVal_Ret_StrVal(Dbr("联系人qq1"))
            Khxx.Lxr(0).Email = OC_DbFiledVal_Ret_StrVal(Dbr("联系人email1"))
            Khxx.Lxr(1).Xm = OC_DbFiledVal_Ret_StrVal(Dbr("联系人2"))
            Khxx.Lxr(1).Zw = OC_DbFiledVal_Ret_StrVal(Dbr("联系人职务2"))
            Khxx.Lxr(1).Dh = OC_DbFiledVal_Ret_StrVal(Dbr("联系人电话2"))
            Khxx.Lxr(1).Sj = OC_DbFiledVal_Ret_StrVal(Dbr("联系人手机2"))
            Khxx.Lxr(1).Qq = OC_DbFiledVal_Ret_StrVal(Dbr("联系人qq2"))
            Khxx.Lxr(1).Email = OC_DbFiledVal_Ret_StrVal(Dbr("联系人email2"))
            Khxx.Lxr(2).Xm = OC_DbFiledVal_Ret_StrVal(Dbr("联系人3"))
            Khxx.Lxr(2).Zw = OC_DbFiledVal_Ret_StrVal(Dbr("联系人职务3"))
            Khxx.Lxr(2).Dh = OC_DbFiledVal_Ret_StrVal(Dbr("联系人电话3"))
            Khxx.Lxr(2).Sj = OC_DbFiledVal_Ret_StrVal(Dbr("联系人手机3"))
            Khxx.Lxr(2).Qq = OC_DbFiledVal_Ret_StrVal(Dbr("联系人qq3"))
            Khxx.Lxr(2).Email = OC_DbFiledVal_Ret_StrVal(Dbr("联系人email3"))
            Return True
        Catch ex As Exception
            MsgBox("读取客户信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Get_New_KhLsh returns the customer's stored 客户流水号, formatted with OC_format_Lsh, without
    ''' changing it. If KH_Read_Val returns Nothing, CInt turns that into 0, so a code that matches
    ''' no customer yields 0 formatted rather than an empty string. Only an exception gives "".
    ''' </summary>
    Public Function Get_New_KhLsh(ByVal khbh As String) As String
        Try
            Dim Rlsh As String
            Rlsh = CInt(KH_Read_Val(khbh, "", "客户流水号")).ToString(OC_format_Lsh)
            Return Rlsh
        Catch ex As Exception
            MsgBox("读取新的客户流水号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' SetAndRet_New_KhLsh hands out the current sequence value and then advances the stored
    ''' counter by one. For example, a stored value of 5 returns 5 in OC_format_Lsh form and leaves
    ''' 6 in the column. When Get_New_KhLsh returns "", the update is skipped, so the counter does
    ''' not move.
    ''' </summary>
    Public Function SetAndRet_New_KhLsh(ByVal khbh As String) As String
        Try
            Dim r As String
            r = Get_New_KhLsh(khbh)
            If r = "" Then Return r
            ' The increment is done by the database itself, [客户流水号]+1, rather than by writing back
            ' r+1. The update matches on 客户编号 only.
            SqlStr = "update [客户信息] set [客户流水号]=[客户流水号] + 1  where 客户编号='" & khbh & "'"
            CNmain.RunSql(SqlStr.ToString)
            Return r
        Catch ex As Exception
            MsgBox("设置新的客户流水号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Get_New_pfdrLsh returns the next daily sequence number for [批发总表] on the date rq. It takes
    ''' the maximum 当日流水号 among rows dated between 00:00:01 and 23:59:59 of that day and adds 1. For
    ''' example, if the highest number that day is 7, it returns 8 formatted with OC_format_Lsh. It
    ''' returns 1 formatted when the reader reports no rows, and Nothing after an error message.
    ''' </summary>
    Public Function Get_New_pfdrLsh(ByVal rq As Date) As String
        Dim Mddrdr As OleDb.OleDbDataReader = Nothing, Stday As Date, Enday As Date
        ' The formatted strings are assigned to Date variables through implicit conversion, which
        ' parses the text back into dates. Both ends of the window are fixed to that calendar day.
        Stday = rq.ToString(OC_format_Date & " 00:00:01")
        Enday = rq.ToString(OC_format_Date & " 23:59:59")
        Try
            SqlStr = "select max([当日流水号]) as maxlsh  from [批发总表]  "
            SqlStr = SqlStr & _
                     " where [日期] between ###" & Stday.ToString(OC_format_DateTime) & "### and ###" & Enday.ToString(OC_format_DateTime) & "###"
            CNmain.RunSql(SqlStr.ToString, Mddrdr)
            ' When the reader reports no rows, numbering starts at 1. In every case the result
            ' passes through OC_format_Lsh, so callers always receive the formatted text.
            If Not Mddrdr.HasRows Then Return 1.ToString(OC_format_Lsh)
            Mddrdr.Read()
            Return (OC_DbFiledVal_Ret_IntegetVal(Mddrdr("maxlsh")) + 1).ToString(OC_format_Lsh)
        Catch ex As Exception
            MsgBox("读取当日流水号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        Finally
            If Not IsNothing(Mddrdr) Then Mddrdr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Kh_Read_Fkqx returns the 欠款期限 value for a customer code. It gives 0 when the code is empty,
    ''' matches nothing, holds NULL, or the read fails; otherwise the returned Object is converted
    ''' implicitly to Integer.
    ''' </summary>
    Public Function Kh_Read_Fkqx(ByVal khbh As String) As Integer
        Dim Ret As Object = Nothing
        Ret = KH_Read_Val(khbh, "", "欠款期限")
        If IsNothing(Ret) Then Return 0
        Return Ret
    End Function

    ''' <summary>
    ''' Get_kh_BH looks up a customer's code by its exact name through KH_Read_Val. It returns ""
    ''' when nothing is found or the conversion throws.
    ''' </summary>
    Public Overloads Function Get_kh_BH(ByVal mc As String) As String
        Dim Ret As Object = Nothing
        Try
            Ret = KH_Read_Val("", mc, "客户编号")
            If IsNothing(Ret) Then Return ""
            Return CType(Ret, String)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Get_kh_Mc is the reverse of Get_kh_BH: it finds the name stored in [客户] for a given code,
    ''' and returns "" when there is no match or on error.
    ''' </summary>
    Public Overloads Function Get_kh_Mc(ByVal bh As String) As String
        Dim Ret As Object = Nothing
        Try
            Ret = KH_Read_Val(bh, "", "客户")
            If IsNothing(Ret) Then Return ""
            Return CType(Ret, String)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' KH_Read_Val is the general single-column reader behind the lookups above it. Field_Name is
    ''' placed inside brackets as the selected column and is also used to fetch the value back. The
    ''' customer is found by code when khbh is non-empty, otherwise by name. The method returns
    ''' Nothing for empty keys, no match, a NULL value, or an exception (after a message box), so
    ''' callers only need one IsNothing check.
    ''' </summary>
    Public Function KH_Read_Val(ByVal khbh As String, ByVal khmc As String, ByVal Field_Name As String) As Object
        If khbh = "" And khmc = "" Then Return Nothing
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            If khbh <> "" Then
                SqlStr = "select [" & Field_Name & "] from [客户信息] where [客户编号]='" & khbh & "'"
            Else
                SqlStr = "select [" & Field_Name & "] from [客户信息] where [客户]='" & khmc & "'"
            End If
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then Return Nothing
            Dbr.Read()
            ' A DBNull value is turned into Nothing here, so callers such as Kh_Read_Fkqx can
            ' treat a NULL column the same way as a missing row.
            If IsDBNull(Dbr(Field_Name)) Then Return Nothing
            Return Dbr(Field_Name)
        Catch ex As Exception
            MsgBox("读取客户信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Kh_Read_Stop_state reports a customer's 停用 flag as one of three strings: "停用", "没停用" or
    ''' "无此客户". Any exception is also reported as "无此客户", without a message box, so callers cannot
    ''' tell a failed read from an unknown customer.
    ''' </summary>
    Public Function Kh_Read_Stop_state(ByVal khbh As String, ByVal khmc As String) As String
        If khbh = "" And khmc = "" Then Return "无此客户"
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            If khbh <> "" Then
                SqlStr = "select [停用] from [客户信息] where [客户编号]='" & khbh & "'"
            Else
                SqlStr = "select [停用] from [客户信息] where [客户]='" & khmc & "'"
            End If
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then Return "无此客户"
            Dbr.Read()
            If OC_DbFiledVal_Ret_BooleanVal(Dbr("停用")) = True Then
                Return "停用"
            Else
                Return "没停用"
            End If
        Catch
            Return "无此客户"
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Check_info is the validation run before Khxx is inserted or updated. It only requires a
    ''' non-empty code and name, and it shows a message for the first one that is missing.
    ''' </summary>
    Public Function Check_info() As Boolean
        If Khxx.Khbh = "" Then
            MsgBox("客户编号不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If Khxx.Khmc = "" Then
            MsgBox("客户名称不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' SqlText doubles every single quote so the value can sit inside a quoted SQL literal. For
    ''' example, A'B becomes A''B.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' KH_Add inserts Khxx as a new row of [客户信息] inside a transaction on CNmain. When the ledger
    ''' flag is set, it also records an opening-balance document. Interactive adds are validated and
    ''' checked for duplicates here. "导入客户" and "旧版导入" skip those checks: the importer does its own
    ''' existence check before calling. The method returns True only after Commit.
    ''' </summary>
    Public Function KH_Add(ByVal Add_Type As String) As Boolean    '从其他窗口传过来的 客户数据 已经存放在 模块 public中了
        If Add_Type <> "导入客户" And Add_Type <> "旧版导入" Then
            If Not Check_info() Then Return False
            If Check_Exist_Khbh(Khxx.Khbh) = True Then '检测客户是否已经存在
                MsgBox("客户编号:" & Khxx.Khbh & " 已存在，增加失败！", MsgBoxStyle.Information)

                Return False
            End If
            If Check_Exist_Khmc(Khxx.Khmc) = True Then '检测客户是否已经存在
                MsgBox("客户名称:" & Khxx.Khmc & " 已存在，增加失败？", MsgBoxStyle.Information)
                Return False
            End If
        End If
        ' The transaction opens before any statement runs, so a failure in the insert or in
        ' KH_Save_qc_dj rolls back both.
        CNmain.BeginTransaction()
        Try
            ' OC_Str_Rules_BZ_to_zy rewrites Khxx.Bz itself, not a copy, so after KH_Add the
            ' record holds the stored form of the remark rather than the form that was typed.
            Khxx.Bz = OC_Str_Rules_BZ_to_zy(Khxx.Bz)
            SqlStr = "insert into [客户信息] (客户编号,客户,电话,手机,传真,email,http,qq,邮编,地址"
            SqlStr &= ",开户行1,开户行2,开户行3,开户行4,帐号1,帐号2,帐号3,帐号4"
            SqlStr &= ",税号,客户流水号,使用,欠款期限,欠款上限,类别,货款结算方式,发货方式,经营范围,门店名称,信用等级,总金额,已收款,已预收,总去零,单价取值,优先使用记忆的单价,停用,备注"
            SqlStr &= ",联系人1,联系人职务1,联系人电话1,联系人手机1,联系人qq1,联系人email1"
            SqlStr &= ",联系人2,联系人职务2,联系人电话2,联系人手机2,联系人qq2,联系人email2"
            SqlStr &= ",联系人3,联系人职务3,联系人电话3,联系人手机3,联系人qq3,联系人email3"
            SqlStr &= ") Values ("
            SqlStr &= "'" & SqlText(Khxx.Khbh) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Khmc) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Dh) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Sj) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Cz) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Email) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Http) & "'"
            SqlStr &= ",'" & SqlText(Khxx.qq) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Yb) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Dz) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Khh0) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Khh1) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Khh2) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Khh3) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Zh0) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Zh1) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Zh2) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Zh3) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Sh) & "'"
            ' Every new customer starts with a 客户流水号 of 1 and a 使用 value of 0, whatever Khxx.Lsh
            ' and Khxx.Use_flag contain.
            SqlStr &= "," & 1
            SqlStr &= "," & 0
            SqlStr &= "," & Khxx.Qkqx
            SqlStr &= "," & Khxx.Qksx
            SqlStr &= ",'" & SqlText(Khxx.Lb) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Jsfs) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Fhfs) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Jyfw) & "'"
            SqlStr &= ",'" & Khxx.StoreName & "'"
            SqlStr &= ",'" & SqlText(Khxx.Xydj) & "'"
            ' Only "旧版导入" brings in the four accumulated amounts from the record. Every other add
            ' type starts the customer with all four at zero, so its balance begins at 0.
            If Add_Type <> "旧版导入" Then
                SqlStr &= "," & 0
                SqlStr &= "," & 0
                SqlStr &= "," & 0
                SqlStr &= "," & 0
            Else
                SqlStr &= "," & Khxx.Zje
                SqlStr &= "," & Khxx.Zsk
                SqlStr &= "," & Khxx.ZyUs
                SqlStr &= "," & Khxx.Zql
            End If
            SqlStr &= ",'" & Khxx.Dj_Val_type & "'"
            SqlStr &= ",'" & Khxx.Dj_Val_Yxjy & "'"
            ' A Boolean concatenated into the SQL text becomes its string form, True or False.
            SqlStr &= "," & Khxx.Stop_Flag
            SqlStr &= ",'" & Khxx.Bz & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(0).Xm) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(0).Zw) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(0).Dh) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(0).Sj) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(0).Qq) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(0).Email) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(1).Xm) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(1).Zw) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(1).Dh) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(1).Sj) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(1).Qq) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(1).Email) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(2).Xm) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(2).Zw) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(2).Dh) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(2).Sj) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(2).Qq) & "'"
            SqlStr &= ",'" & SqlText(Khxx.Lxr(2).Email) & "'"
            SqlStr &= ")"
            CNmain.RunSql(SqlStr.ToString)
            ' A file import does not create an opening-balance document. An interactive add, or a
            ' "旧版导入", does create one with Khxx.Zje when LOA_Int_qcjz_flag is 1.
            If Add_Type <> "导入客户" Then
                If LOA_Int_qcjz_flag = 1 Then
                    If Not KH_Save_qc_dj(Khxx.Khbh, Khxx.Khbh, Khxx.Zje) Then
                        ' The jump goes past Commit to the RollbackJob label, which the success
                        ' path never reaches because it returns first.
                        GoTo RollbackJob  '增加期初单据
                    End If
                End If
            End If
            CNmain.Commit()
            If Add_Type <> "导入客户" And Add_Type <> "旧版导入" Then MsgBox("客户增加成功！", MsgBoxStyle.Information)
            Return True
' This label is reached only through GoTo, when KH_Save_qc_dj fails. The insert is undone and
' False is returned without an extra message here.
RollbackJob:
            CNmain.Rollback()
            Return False
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("增加失败,编号:" & Khxx.Khbh & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 导出客户到MDB copies the empty database template next to the program into a new timestamped .mdb
    ''' file in the output folder. It then writes each requested customer into that copy. For each
    ''' code, KH_Read loads the customer into Khxx and KH_Add_To_Out inserts it. The method returns
    ''' the number exported, -1 when the user cancels or the template is missing, and 0 after an
    ''' exception. Khxx is left holding the last customer read.
    ''' </summary>
    Public Function 导出客户到MDB(ByVal khbh() As String, ByVal Prompt_flag As Boolean) As Integer
        If MessageBox.Show("您现在确认要把这些客户导出生成mdb文件吗？" & vbCrLf & "复制生成的mdb文件，可以导入回到示例软件里" & vbCrLf & "导入方法:软件窗口的【客户信息】-按钮【工具】-【导入】-【从mdb文件导入】", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
            Return -1
        End If
        ' The yyyyMMddHHmmss stamp gives each export its own file name, so repeated exports within
        ' different seconds do not overwrite each other.
        Dim outfile As String = Get_Output_Path() & "\导出客户信息_" & DateAndTime.Now.ToString("yyyyMMddHHmmss") & ".mdb"
        Dim mddrdr_Read, mdb_out_Reader As OleDb.OleDbDataReader
        mddrdr_Read = Nothing
        mdb_out_Reader = Nothing

        Dim CncopyDB As New MyDB
        Dim ckdj_oc As New Class_SP   '实例化，以便进行相关函数的调用
        Dim i As Integer
        Dim out_khsum As Integer = 0 '导出客户计数
        Try
            If System.IO.File.Exists(Application.StartupPath & "\" & Main_Mdb_EMP_Filename) = False Then  '检查是否缺少数据库文件
                MessageBox.Show("在软件路径 " & Application.StartupPath & " 里缺少 " & Main_Mdb_EMP_Filename & " 文件！")
                Return -1
            End If

            ' The template is copied with overwrite set to True, so the output always starts from
            ' a fresh copy of the template.
            System.IO.File.Copy(Application.StartupPath & "\" & Main_Mdb_EMP_Filename, outfile, True)
            CncopyDB.OpenDb("access", outfile, "admin", Mdb_Pass, "")
            For i = 0 To khbh.GetUpperBound(0)
                ' Empty entries in the code array are skipped without counting and without asking
                ' the user anything.
                If khbh(i) = "" Then
                    Continue For
                End If
                ' A code that cannot be read asks the user whether to continue. Choosing No ends
                ' the export with -1, and the rows written so far stay in the output file.
                If Not KH_Read(khbh(i), "") Then
                    If MessageBox.Show("不能找到客户:" & khbh(i) & " ，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                        Return -1
                    End If
                Else
                    If Not KH_Add_To_Out(CncopyDB) Then
                        If MessageBox.Show("客户:" & khbh(i) & " 导出失改，您要继续导出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                            Return -1
                        End If
                    Else
                        out_khsum = out_khsum + 1
                    End If
                End If
            Next
            ' The summary is shown only when Prompt_flag is set. The count is returned either way.
            If Prompt_flag Then
                If out_khsum > 0 Then
                    MessageBox.Show("导出成功，共导出了 " & out_khsum.ToString() & " 个客户!" & vbCrLf & "导出文件:" & outfile)
                Else
                    MessageBox.Show("导出失败,没有商品被导出！")
                End If
            End If
            Return out_khsum
        Catch ex As Exception
            MessageBox.Show("导出客户信息有误！" & vbCrLf & ex.Message)
            Return 0
        Finally
            ' The two reader variables are never assigned in this method, so these checks find
            ' Nothing. CncopyDB.Close() is the step that releases the output file.
            If Not IsNothing(mddrdr_Read) Then
                mddrdr_Read.Close()
            End If
            If Not IsNothing(mdb_out_Reader) Then
                mdb_out_Reader.Close()
            End If
            CncopyDB.Close()
        End Try
    End Function


    ''' <summary>
    ''' KH_Add_To_Out writes the current Khxx into the export database connection given as CncopyDB.
    ''' It first adds a [类别] row for the customer's category with order 0, level 1 and item '客户',
    ''' then inserts the customer row. The balance amounts and 停用 are written as 0 and 客户流水号 as 1,
    ''' so the exported file carries the customer's details but not its balance.
    ''' </summary>
    Private Function KH_Add_To_Out(ByRef CncopyDB As MyDB) As Boolean    '从其他窗口传过来的 客户数据 已经存放在 模块 public中了

        ' Customers without a code or name are rejected here, which makes the caller count them as
        ' failed exports.
        If Not Check_info() Then Return False

        Try
            SqlStr = "insert into 类别 (顺序,类别,类别层次,项目) values (0,'" & Khxx.Lb & "',1,'客户')"
            CncopyDB.RunSql(SqlStr)

            SqlStr = "insert into [客户信息] (客户编号,客户,电话,手机,传真,email,http,qq,邮编,地址"
            SqlStr &= ",开户行1,开户行2,开户行3,开户行4,帐号1,帐号2,帐号3,帐号4"
            SqlStr &= ",税号,客户流水号,使用,欠款期限,欠款上限,类别,货款结算方式,发货方式,经营范围,门店名称,信用等级,总金额,已收款,已预收,总去零,单价取值,优先使用记忆的单价,停用,备注"
            SqlStr &= ",联系人1,联系人职务1,联系人电话1,联系人手机1,联系人qq1,联系人email1"
            SqlStr &= ",联系人2,联系人职务2,联系人电话2,联系人手机2,联系人qq2,联系人email2"
            SqlStr &= ",联系人3,联系人职务3,联系人电话3,联系人手机3,联系人qq3,联系人email3"
            SqlStr &= ") Values ("

            SqlStr &= "'" & Khxx.Khbh & "'"
            SqlStr &= ",'" & Khxx.Khmc & "'"
            SqlStr &= ",'" & Khxx.Dh & "'"
            SqlStr &= ",'" & Khxx.Sj & "'"
            SqlStr &= ",'" & Khxx.Cz & "'"
            SqlStr &= ",'" & Khxx.Email & "'"
            SqlStr &= ",'" & Khxx.Http & "'"
            SqlStr &= ",'" & Khxx.qq & "'"
            SqlStr &= ",'" & Khxx.Yb & "'"
            SqlStr &= ",'" & Khxx.Dz & "'"
            SqlStr &= ",'" & Khxx.Khh0 & "'"
            SqlStr &= ",'" & Khxx.Khh1 & "'"
            SqlStr &= ",'" & Khxx.Khh2 & "'"
            SqlStr &= ",'" & Khxx.Khh3 & "'"
            SqlStr &= ",'" & Khxx.Zh0 & "'"
            SqlStr &= ",'" & Khxx.Zh1 & "'"
            SqlStr &= ",'" & Khxx.Zh2 & "'"
            SqlStr &= ",'" & Khxx.Zh3 & "'"
            SqlStr &= ",'" & Khxx.Sh & "'"
            SqlStr &= "," & 1
            SqlStr &= "," & 0
            SqlStr &= "," & Khxx.Qkqx
            SqlStr &= "," & Khxx.Qksx
            SqlStr &= ",'" & Khxx.Lb & "'"
            SqlStr &= ",'" & Khxx.Jsfs & "'"
            SqlStr &= ",'" & Khxx.Fhfs & "'"
            SqlStr &= ",'" & Khxx.Jyfw & "'"
            SqlStr &= ",'" & Khxx.StoreName & "'"
            SqlStr &= ",'" & Khxx.Xydj & "'"
            SqlStr &= "," & 0
            SqlStr &= "," & 0
            SqlStr &= "," & 0
            SqlStr &= "," & 0
            SqlStr &= ",'" & Khxx.Dj_Val_type & "'"
            SqlStr &= ",'" & Khxx.Dj_Val_Yxjy & "'"
            SqlStr &= "," & 0
            ' The remark is the stored form that KH_Read produced, and only the quotes in it are
            ' doubled.
            SqlStr &= ",'" & SqlText(Khxx.Bz) & "'"
            SqlStr &= ",'" & Khxx.Lxr(0).Xm & "'"
            SqlStr &= ",'" & Khxx.Lxr(0).Zw & "'"
            SqlStr &= ",'" & Khxx.Lxr(0).Dh & "'"
            SqlStr &= ",'" & Khxx.Lxr(0).Sj & "'"
            SqlStr &= ",'" & Khxx.Lxr(0).Qq & "'"
            SqlStr &= ",'" & Khxx.Lxr(0).Email & "'"
            SqlStr &= ",'" & Khxx.Lxr(1).Xm & "'"
            SqlStr &= ",'" & Khxx.Lxr(1).Zw & "'"
            SqlStr &= ",'" & Khxx.Lxr(1).Dh & "'"
            SqlStr &= ",'" & Khxx.Lxr(1).Sj & "'"
            SqlStr &= ",'" & Khxx.Lxr(1).Qq & "'"
            SqlStr &= ",'" & Khxx.Lxr(1).Email & "'"
            SqlStr &= ",'" & Khxx.Lxr(2).Xm & "'"
            SqlStr &= ",'" & Khxx.Lxr(2).Zw & "'"
            SqlStr &= ",'" & Khxx.Lxr(2).Dh & "'"
            SqlStr &= ",'" & Khxx.Lxr(2).Sj & "'"
            SqlStr &= ",'" & Khxx.Lxr(2).Qq & "'"
            SqlStr &= ",'" & Khxx.Lxr(2).Email & "'"
            SqlStr &= ")"
            CncopyDB.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 导入mdb_读取客户信息与类别 asks the user for an .mdb file and reads every [客户信息] row into
    ''' Khxx_From_In_Struct. It then collects the distinct 类别 values into KHLB. It returns the
    ''' number of customers read, or -1 when the dialog is cancelled, the table is empty, or an
    ''' error occurs. Imported balances are zeroed, 停用 is cleared, and the store becomes "所有门店".
    ''' </summary>
    Private Function 导入mdb_读取客户信息与类别(ByRef KHLB() As String) As Integer
        Dim FrmFindFile As New FrmFrom_Select_file(""), PathFileName As String
        FrmFindFile.Find_File_Type = "Mdb文件|*.mdb"
        FrmFindFile.LBmain.Text = "选择要导入的Mdb文件"
        FrmFindFile.Lbfiletype.Text = "MDB文件:"
        FrmFindFile.Text = FrmFindFile.LBmain.Text
        If FrmFindFile.ShowDialog() <> DialogResult.OK Then
            Return -1
        End If
        PathFileName = FrmFindFile.TxtPath_Filename.Text
        Dim mddrdr_Read As OleDb.OleDbDataReader, NnDb As New MyDB
        Dim i, j As Integer
        i = -1
        mddrdr_Read = Nothing
        Try
            NnDb.OpenDb("access", PathFileName, "admin", Mdb_Pass, "")
            NnDb.RunSql("select * from [客户信息] ", mddrdr_Read)
            If Not mddrdr_Read.HasRows Then Return -1
            ' The loop is written with labels. Control first jumps to readdone so that Read() is
            ' called before the first element is filled; each successful Read then jumps back to
            ' nextread. i starts at -1, so the first row lands in element 0.
            GoTo readdone
nextread:
            i = i + 1
            ' ReDim Preserve grows the buffer by one element per row while keeping the earlier
            ' rows. KH_Init then gives the new element its default values and contact slots before
            ' the row's fields are copied in.
            ReDim Preserve Khxx_From_In_Struct(i)
            KH_Init(Khxx_From_In_Struct(i))
            Khxx_From_In_Struct(i).Khbh = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("客户编号"))
            Khxx_From_In_Struct(i).Khmc = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("客户"))

            ' Only the first contact's name is taken from the source file. The other contact
            ' fields keep the empty values set by KH_Init.
            Khxx_From_In_Struct(i).Lxr(0).Xm = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("联系人1"))
            Khxx_From_In_Struct(i).Dh = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("电话"))
            Khxx_From_In_Struct(i).Sj = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("手机"))
            Khxx_From_In_Struct(i).Cz = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("传真"))
            Khxx_From_In_Struct(i).Email = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("email"))
            Khxx_From_In_Struct(i).Http = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("http"))
            Khxx_From_In_Struct(i).qq = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("qq"))
            Khxx_From_In_Struct(i).Yb = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("邮编"))
            Khxx_From_In_Struct(i).Dz = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("地址"))
            Khxx_From_In_Struct(i).Khh0 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("开户行1"))
            Khxx_From_In_Struct(i).Khh1 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("开户行2"))
            Khxx_From_In_Struct(i).Khh2 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("开户行3"))
            Khxx_From_In_Struct(i).Khh3 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("开户行4"))
            Khxx_From_In_Struct(i).Zh0 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("帐号1"))
            Khxx_From_In_Struct(i).Zh1 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("帐号2"))
            Khxx_From_In_Struct(i).Zh2 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("帐号3"))
            Khxx_From_In_Struct(i).Zh3 = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("帐号4"))
            Khxx_From_In_Struct(i).Sh = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("税号"))
            Khxx_From_In_Struct(i).Lsh = 1
            Khxx_From_In_Struct(i).Use_flag = 0
            Khxx_From_In_Struct(i).Qkqx = OC_DbFiledVal_Ret_IntegetVal(mddrdr_Read("欠款期限"))
            Khxx_From_In_Struct(i).Qksx = OC_DbFiledVal_Ret_DecimalVal(mddrdr_Read("欠款上限"))
            Khxx_From_In_Struct(i).Lb = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("类别"))

            Khxx_From_In_Struct(i).Jsfs = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("货款结算方式"))
            Khxx_From_In_Struct(i).Fhfs = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("发货方式"))
            Khxx_From_In_Struct(i).Jyfw = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("经营范围"))
            Khxx_From_In_Struct(i).StoreName = "所有门店"
            Khxx_From_In_Struct(i).Xydj = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("信用等级"))
            Khxx_From_In_Struct(i).Zje = 0
            Khxx_From_In_Struct(i).Zsk = 0
            Khxx_From_In_Struct(i).ZyUs = 0
            Khxx_From_In_Struct(i).Zql = 0
            Khxx_From_In_Struct(i).Zyis = 0
            Khxx_From_In_Struct(i).Dj_Val_type = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("单价取值"))
            ' Any price rule outside the five listed values is replaced with "批发折扣1". Because the
            ' file uses Option Compare Text, these string cases match without regard to letter
            ' case.
            Select Case Khxx_From_In_Struct(i).Dj_Val_type
                Case "批发折扣1", "批发折扣2", "批发折扣3", "批发折扣4", "零售折扣"
                Case Else
                    Khxx_From_In_Struct(i).Dj_Val_type = "批发折扣1"
            End Select
            Khxx_From_In_Struct(i).Dj_Val_Yxjy = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("优先使用记忆的单价"))
            ' The remembered-price setting is reduced to "是" or "否". Under Option Compare Text,
            ' spellings such as "YES" or "True" also match this case, and anything else, including
            ' an empty value, becomes "否".
            Select Case Khxx_From_In_Struct(i).Dj_Val_Yxjy
                Case "是", "yes", "true"
                    Khxx_From_In_Struct(i).Dj_Val_Yxjy = "是"
                Case Else
                    Khxx_From_In_Struct(i).Dj_Val_Yxjy = "否"
            End Select
            Khxx_From_In_Struct(i).Stop_Flag = False
            Khxx_From_In_Struct(i).Bz = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("备注"))
readdone:
            If mddrdr_Read.Read() Then
                GoTo nextread
            End If
            ' The category list is rebuilt from a second query on the same file. The first reader
            ' is closed before the connection is reused for that query.
            j = -1
            ReDim KHLB(0)
            If Not IsNothing(mddrdr_Read) Then mddrdr_Read.Close()
            NnDb.RunSql("select distinct 类别 from [客户信息] ", mddrdr_Read)
            If Not mddrdr_Read.HasRows Then
                ' With no category rows, KHLB becomes Nothing. The caller checks for Nothing
                ' before walking the list.
                KHLB = Nothing
            End If
            GoTo readlbdone
nextread_lb:
            ' j starts at -1, so the first category overwrites the empty element created by ReDim
            ' KHLB(0) instead of leaving a blank entry in front of it.
            j = j + 1
            ReDim Preserve KHLB(j)
            KHLB(j) = OC_DbFiledVal_Ret_StrVal(mddrdr_Read("类别"))
readlbdone:
            If mddrdr_Read.Read() Then
                GoTo nextread_lb
            End If
            ' The count is i + 1. For example, three rows leave i at 2 and return 3.
            Return i + 1
        Catch ex As Exception
            MsgBox("读取导入mdb文件的客户信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        Finally
            If Not IsNothing(mddrdr_Read) Then mddrdr_Read.Close()
            NnDb.Close()
        End Try
    End Function


    ''' <summary>
    ''' 导入excel_读取客户信息与类别 asks for an Excel file, loads it through ReadExcelToDatatable, and fills
    ''' Khxx_From_In_Struct from every row that has both a code and a name. It adds each new
    ''' category to KHLB as it goes. It returns the number of customers taken, 0 when the table
    ''' could not be loaded, and -1 when the dialog is cancelled, the table is empty, or an error
    ''' occurs. The caller treats any result of 0 or less as failure.
    ''' </summary>
    Private Function 导入excel_读取客户信息与类别(ByRef KHLB() As String) As Integer
        Dim FrmFindFile As New FrmFrom_Select_file(""), PathFileName As String
        FrmFindFile.Find_File_Type = "Excel文件|*.xls;*.xlsx"
        FrmFindFile.LBmain.Text = "选择要导入的Excel文件"
        FrmFindFile.Lbfiletype.Text = "Excel文件:"
        FrmFindFile.Text = FrmFindFile.LBmain.Text
        ' The file dialog is pointed at the sample file named by Con_客户信息格式范例文件, which shows the
        ' expected column layout.
        FrmFindFile.Look_Find_PathFilename = Con_客户信息格式范例文件
        If FrmFindFile.ShowDialog() <> DialogResult.OK Then
            Return -1
        End If
        PathFileName = FrmFindFile.TxtPath_Filename.Text
        Dim i, j As Integer, bl As Boolean
        Dim Sheet_Name As String = "", Rec_exist As Boolean = False
        i = -1
        Try
            Dim xlsdt As New Data.DataTable
            xlsdt = ReadExcelToDatatable(PathFileName)
            If xlsdt Is Nothing Then Return 0
            If xlsdt.Rows.Count = 0 Then Return -1
            j = -1
            For Each row As DataRow In xlsdt.Rows
                ' Rows missing either key are skipped before i advances, so they leave no gap in
                ' the buffer. The returned count excludes them.
                If OC_DbFiledVal_Ret_StrVal(row("客户编号")) = "" Or OC_DbFiledVal_Ret_StrVal(row("客户")) = "" Then
                    Continue For
                End If
                i = i + 1
                ReDim Preserve Khxx_From_In_Struct(i)
                KH_Init(Khxx_From_In_Struct(i))
                ' OC_Str_Rules is applied to the key, name, contact, phone, address, postcode and
                ' several business fields. The other columns are copied as read.
                Khxx_From_In_Struct(i).Khbh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("客户编号")))
                Khxx_From_In_Struct(i).Khmc = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("客户")))

                ' The Excel layout has a single "联系人" column, which fills only the first contact
                ' slot.
                Khxx_From_In_Struct(i).Lxr(0).Xm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("联系人")))
                Khxx_From_In_Struct(i).Dh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("电话")))
                Khxx_From_In_Struct(i).Sj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("手机")))
                Khxx_From_In_Struct(i).Cz = OC_DbFiledVal_Ret_StrVal(row("传真"))
                Khxx_From_In_Struct(i).Email = OC_DbFiledVal_Ret_StrVal(row("email"))
                Khxx_From_In_Struct(i).Http = OC_DbFiledVal_Ret_StrVal(row("http"))
                Khxx_From_In_Struct(i).qq = OC_DbFiledVal_Ret_StrVal(row("qq"))
                Khxx_From_In_Struct(i).Yb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("邮编")))
                Khxx_From_In_Struct(i).Dz = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("地址")))
                Khxx_From_In_Struct(i).Khh0 = OC_DbFiledVal_Ret_StrVal(row("开户行1"))
                Khxx_From_In_Struct(i).Khh1 = OC_DbFiledVal_Ret_StrVal(row("开户行2"))
                Khxx_From_In_Struct(i).Khh2 = OC_DbFiledVal_Ret_StrVal(row("开户行3"))
                Khxx_From_In_Struct(i).Khh3 = OC_DbFiledVal_Ret_StrVal(row("开户行4"))
                Khxx_From_In_Struct(i).Zh0 = OC_DbFiledVal_Ret_StrVal(row("帐号1"))
                Khxx_From_In_Struct(i).Zh1 = OC_DbFiledVal_Ret_StrVal(row("帐号2"))
                Khxx_From_In_Struct(i).Zh2 = OC_DbFiledVal_Ret_StrVal(row("帐号3"))
                Khxx_From_In_Struct(i).Zh3 = OC_DbFiledVal_Ret_StrVal(row("帐号4"))
                Khxx_From_In_Struct(i).Sh = OC_DbFiledVal_Ret_StrVal(row("税号"))
                Khxx_From_In_Struct(i).Lsh = 1
                Khxx_From_In_Struct(i).Use_flag = 0
                Khxx_From_In_Struct(i).Qkqx = OC_DbFiledVal_Ret_IntegetVal(row("欠款期限"))
                Khxx_From_In_Struct(i).Qksx = OC_DbFiledVal_Ret_DecimalVal(row("欠款上限"))
                Khxx_From_In_Struct(i).Lb = OC_DbFiledVal_Ret_StrVal(row("类别"))

                Khxx_From_In_Struct(i).Jsfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("货款结算方式")))
                Khxx_From_In_Struct(i).Fhfs = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("发货方式")))
                Khxx_From_In_Struct(i).Jyfw = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("经营范围")))
                Khxx_From_In_Struct(i).StoreName = "所有门店"
                Khxx_From_In_Struct(i).Xydj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(row("信用等级")))
                Khxx_From_In_Struct(i).Zje = 0
                Khxx_From_In_Struct(i).Zsk = 0
                Khxx_From_In_Struct(i).ZyUs = 0
                Khxx_From_In_Struct(i).Zql = 0
                Khxx_From_In_Struct(i).Zyis = 0

                Khxx_From_In_Struct(i).Dj_Val_type = OC_DbFiledVal_Ret_StrVal(row("单价取值"))
                Select Case Khxx_From_In_Struct(i).Dj_Val_type
                    Case "批发折扣1", "批发折扣2", "批发折扣3", "批发折扣4", "零售折扣"
                    Case Else
                        Khxx_From_In_Struct(i).Dj_Val_type = "批发折扣1"
                End Select
                Khxx_From_In_Struct(i).Dj_Val_Yxjy = OC_DbFiledVal_Ret_StrVal(row("优先使用记忆的单价"))
                Select Case Khxx_From_In_Struct(i).Dj_Val_Yxjy.ToUpper()
                    Case "是".ToUpper(), "yes".ToUpper(), "true".ToUpper()
                        Khxx_From_In_Struct(i).Dj_Val_Yxjy = "是"
                    Case Else
                        Khxx_From_In_Struct(i).Dj_Val_Yxjy = "否"
                End Select
                Khxx_From_In_Struct(i).Stop_Flag = False
                Khxx_From_In_Struct(i).Bz = OC_DbFiledVal_Ret_StrVal(row("备注"))
                ' A category already in KHLB is not added again, so KHLB ends up holding each
                ' distinct category once. The array the caller passes in starts with one empty
                ' element, and that element takes part in this check.
                bl = Check_arr_samp_strval(KHLB, OC_DbFiledVal_Ret_StrVal(row("类别")))
                If Not bl Then
                    j = j + 1
                    ReDim Preserve KHLB(j)
                    KHLB(j) = OC_DbFiledVal_Ret_StrVal(row("类别"))
                End If
            Next row
            Return i + 1
        Catch ex As Exception
            MsgBox("读取导入Excel文件的客户信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' 从文件导入客户 drives a customer import. It reads a file (MDB, or Excel for any other In_Type),
    ''' asks the user to confirm, then adds each customer that does not already exist. Progress is
    ''' shown in a frmproc_in window. Finally it adds any new categories to [类别] and refreshes the
    ''' cached lists. It returns the number of customers added, or -1 on failure, cancellation, or
    ''' when the user stops after a failed add.
    ''' </summary>
    Public Function 从文件导入客户(ByVal In_Type As String, ByVal Prompt_Flag As Boolean) As Integer
        Dim mddrdr_Read As OleDb.OleDbDataReader, mdb_out_Reader As OleDb.OleDbDataReader
        mddrdr_Read = Nothing
        mdb_out_Reader = Nothing
        Dim out_khsum As Integer = 0 '导入客户计数
        Dim bl, bl_notin_Predictions As Boolean, strarr() As String
        Dim frm As frmproc_in = Nothing
        ' The import buffer is reset to a single default element and the category array to one
        ' empty slot, so nothing from an earlier import is counted or merged.
        ReDim Khxx_From_In_Struct(0)
        ReDim strarr(0)
        bl_notin_Predictions = False
        Dim i32, I2, i3 As Integer
        Try
            Select Case In_Type.ToUpper
                Case "MDB"
                    ' Only -1 counts as failure for MDB. 0 is never returned on that path because
                    ' an empty table already gives -1.
                    If 导入mdb_读取客户信息与类别(strarr) = -1 Then
                        MessageBox.Show("没能读取到客户，导入失败！")
                        Return -1
                    End If
                Case Else
                    If 导入excel_读取客户信息与类别(strarr) <= 0 Then
                        MessageBox.Show("没能读取到客户，导入失败！")
                        Return -1
                    End If
            End Select
            If MessageBox.Show("共从导入文件中读取到:" & Khxx_From_In_Struct.GetUpperBound(0) + 1 & " 个客户资料，您确认要导入吗？" & vbCrLf & vbCrLf & _
                               "注:如果导入的客户名称或客户编号已存在将不会再导入也不会更新！", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                Return -1
            End If
            ' The progress window is sized to the number of records read. Get_End_Flag lets the
            ' user end the loop early, and DoEvents keeps the window responsive between inserts.
            frm = New frmproc_in(1, Khxx_From_In_Struct.GetUpperBound(0) + 1)
            frm.Show()
            For i32 = 0 To Khxx_From_In_Struct.GetUpperBound(0)
                If frm.Get_End_Flag = True Then
                    Exit For
                End If
                frm.Add_1()
                Application.DoEvents()
                ' KH_Add works on Khxx, so each buffered record is copied into it before the add.
                ' The structure is copied by value, but its Lxr array still refers to the buffer
                ' element's array.
                Khxx = Khxx_From_In_Struct(i32)

                ' Existing customers are skipped when either the code or the name is already
                ' present. They are never updated, which matches the notice shown in the
                ' confirmation dialog.
                If Check_Exist_Khbh(Khxx.Khbh) = True Or Check_Exist_Khmc(Khxx.Khmc) = True Then '检测客户是否已经存在
                    Continue For
                End If
                If Not KH_Add("导入客户") Then
                    If MessageBox.Show("客户:" & Khxx.Khbh & " 导入失改，您要继续导入吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                        Return -1
                    End If
                Else
                    out_khsum = out_khsum + 1
                End If
            Next

            ' The cached category names are reloaded before comparing, so categories added outside
            ' this import count as existing. The second reload after the inserts makes the new
            ' categories visible to the rest of the program.
            Call SysVal_read("客户")
            If Not strarr Is Nothing Then
                For I2 = 0 To strarr.GetUpperBound(0)
                    bl = False
                    For i3 = 0 To SysVal_Khlb_name.GetUpperBound(0)
                        If SysVal_Khlb_name(i3) = strarr(I2) Then bl = True
                    Next i3
                    ' Only non-empty categories missing from SysVal_Khlb_name are inserted. The
                    ' order value is computed as 10000 plus the sum of the current date and time
                    ' parts.
                    If bl = False And strarr(I2) <> "" Then
                        CNmain.RunSql("insert into 类别 (顺序,类别,类别层次,项目) values (" & 10000 + Today.Year + Today.Month + Today.Day + Now.Hour + Now.Minute + Now.Second & ",'" & SqlText(strarr(I2)) & "',1,'客户')")
                    End If
                Next
            End If
            Call SysVal_read("客户")
            frm.Dispose()
            If Prompt_Flag Then
                MessageBox.Show("导入操作完成，共读取到" & Khxx_From_In_Struct.GetUpperBound(0) + 1 & " 个客户，导入成功了 " & out_khsum.ToString() & " 个客户!")
            End If
            Return out_khsum
        Catch ex As Exception
            MessageBox.Show("导入客户信息有误！" & vbCrLf & ex.Message)
            Return -1
        Finally
            ' The progress window is disposed on every exit path, including the early Return -1
            ' paths inside the loop. The IsDisposed check avoids disposing it twice after the
            ' normal path.
            If Not IsNothing(frm) AndAlso Not frm.IsDisposed Then frm.Dispose()
            If Not IsNothing(mddrdr_Read) Then
                mddrdr_Read.Close()
            End If
            If Not IsNothing(mdb_out_Reader) Then
                mdb_out_Reader.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' KH_Chg overwrites the customer row identified by Sou_Khbh with the contents of Khxx inside
    ''' one transaction. When the code or name changes, it also carries the change into related
    ''' tables. 客户流水号, 使用 and the four amounts are not part of the update, so they keep their stored
    ''' values. The method returns True only after Commit, and False on validation failure, a
    ''' rolled-back opening-balance document, or an exception.
    ''' </summary>
    Public Function KH_Chg(ByVal Sou_Khbh As String, ByVal Sou_Khmc As String) As Boolean    '从其他窗口传过来的 客户数据 已经存放在 模块 public中了
        If Sou_Khbh = "" Then Return False
        If Not Check_info() Then Return False
        '更改客户是不要检查相同的编号，应该放开相同的编号限制，比如客户目录的整理，要更改编号，如果俩不一样的客户是可以叠加的
        If Sou_Khbh.ToUpper <> Khxx.Khbh.ToUpper Then
            If Check_Exist_Khbh(Khxx.Khbh) = True Then '检测客户是否已经存在
                MessageBox.Show("客户编号:" & Khxx.Khbh & " 已存在，增加失败！")
                Return False
            End If
        End If
        If Sou_Khmc.ToUpper <> Khxx.Khmc.ToUpper Then
            If Check_Exist_Khmc(Khxx.Khmc) = True Then '检测客户是否已经存在
                MessageBox.Show("客户名称:" & Khxx.Khmc & " 已存在，增加失败！")
                Return False
            End If
        End If


        ' The source row must still exist at this point. Without this check, the update below
        ' would match no row and the method would report success.
        If Check_Exist_Khbh(Sou_Khbh) = False Then '检测客户是否已经存在
            MessageBox.Show(Sou_Khbh & " 不存在（可能已被其它用户删除或修改，操作不成功！")
            Return False
        End If

        CNmain.BeginTransaction()
        Try
            Khxx.Bz = OC_Str_Rules_BZ_to_zy(Khxx.Bz)
            SqlStr = "update [客户信息] set "
            SqlStr &= "  客户编号='" & Khxx.Khbh & "'"
            SqlStr &= "  ,客户='" & Khxx.Khmc & "'"
            SqlStr &= "  ,电话='" & Khxx.Dh & "'"
            SqlStr &= "  ,手机='" & Khxx.Sj & "'"
            SqlStr &= "  ,传真='" & Khxx.Cz & "'"
            SqlStr &= "  ,email='" & Khxx.Email & "'"
            SqlStr &= "  ,http='" & Khxx.Http & "'"
            SqlStr &= "  ,qq='" & Khxx.qq & "'"
            SqlStr &= "  ,邮编='" & Khxx.Yb & "'"
            SqlStr &= "  ,地址='" & Khxx.Dz & "'"
            SqlStr &= "  ,开户行1='" & Khxx.Khh0 & "'"
            SqlStr &= "  ,开户行2='" & Khxx.Khh1 & "'"
            SqlStr &= "  ,开户行3='" & Khxx.Khh2 & "'"
            SqlStr &= "  ,开户行4='" & Khxx.Khh3 & "'"
            SqlStr &= "  ,帐号1='" & Khxx.Zh0 & "'"
            SqlStr &= "  ,帐号2='" & Khxx.Zh1 & "'"
            SqlStr &= "  ,帐号3='" & Khxx.Zh2 & "'"
            SqlStr &= "  ,帐号4='" & Khxx.Zh3 & "'"
            SqlStr &= "  ,税号='" & Khxx.Sh & "'"
            SqlStr &= "  ,欠款期限=" & Khxx.Qkqx
            SqlStr &= "  ,欠款上限=" & Khxx.Qksx
            SqlStr &= "  ,类别='" & Khxx.Lb & "'"
            SqlStr &= "  ,货款结算方式='" & Khxx.Jsfs & "'"
            SqlStr &= "  ,发货方式='" & Khxx.Fhfs & "'"
            SqlStr &= "  ,经营范围='" & Khxx.Jyfw & "'"
            SqlStr &= "  ,门店名称='" & Khxx.StoreName & "'"
            SqlStr &= "  ,信用等级='" & Khxx.Xydj & "'"
            SqlStr &= "  ,单价取值='" & Khxx.Dj_Val_type & "'"
            SqlStr &= "  ,优先使用记忆的单价='" & Khxx.Dj_Val_Yxjy & "'"
            SqlStr &= "  ,停用=" & Khxx.Stop_Flag
            SqlStr &= "  ,备注='" & Khxx.Bz & "'"
            SqlStr &= "  ,联系人1='" & Khxx.Lxr(0).Xm & "'"
            SqlStr &= "  ,联系人职务1='" & Khxx.Lxr(0).Zw & "'"
            SqlStr &= "  ,联系人电话1='" & Khxx.Lxr(0).Dh & "'"
            SqlStr &= "  ,联系人手机1='" & Khxx.Lxr(0).Sj & "'"
            SqlStr &= "  ,联系人qq1='" & Khxx.Lxr(0).Qq & "'"
            SqlStr &= "  ,联系人email1='" & Khxx.Lxr(0).Email & "'"
            SqlStr &= "  ,联系人2='" & Khxx.Lxr(1).Xm & "'"
            SqlStr &= "  ,联系人职务2='" & Khxx.Lxr(1).Zw & "'"
            SqlStr &= "  ,联系人电话2='" & Khxx.Lxr(1).Dh & "'"
            SqlStr &= "  ,联系人手机2='" & Khxx.Lxr(1).Sj & "'"
            SqlStr &= "  ,联系人qq2='" & Khxx.Lxr(1).Qq & "'"
            SqlStr &= "  ,联系人email2='" & Khxx.Lxr(1).Email & "'"
            SqlStr &= "  ,联系人3='" & Khxx.Lxr(2).Xm & "'"
            SqlStr &= "  ,联系人职务3='" & Khxx.Lxr(2).Zw & "'"
            SqlStr &= "  ,联系人电话3='" & Khxx.Lxr(2).Dh & "'"
            SqlStr &= "  ,联系人手机3='" & Khxx.Lxr(2).Sj & "'"
            SqlStr &= "  ,联系人qq3='" & Khxx.Lxr(2).Qq & "'"
            SqlStr &= "  ,联系人email3='" & Khxx.Lxr(2).Email & "'"

            ' Sou_Khbh was required to be non-empty at the start, so the row is always matched by
            ' the old code.
            If Sou_Khbh <> "" Then
                SqlStr &= "  where [客户编号]='" & Sou_Khbh & "'"
            Else
                SqlStr &= "  where [客户]='" & Sou_Khmc & "'"
            End If
            CNmain.RunSql(SqlStr.ToString)
            ' The related tables are rewritten only when the code changes. The six tables in the
            ' list get the new 客户编号. [收款单] is updated only for rows whose 单位类型 is '客户'. [库存动态表] is
            ' updated for the two listed business types, and the login table for the customer
            ' identity type. The last two also receive the new name.
            If Sou_Khbh.ToUpper <> Khxx.Khbh.ToUpper Then  '从门店查询客户信息时可能编号相同，但名称不同，所以不处理此情况即编号相同的情况时,要处理相关联的编号
                ' CNdbjh_type is filled from index 1 because the loop below runs from 1 to N.
                ' Index 0 stays empty.
                Dim CNdbjh_type(100) As String, FoNr As Integer
                N = 0
                N = N + 1 : CNdbjh_type(N) = "book批发折扣"
                N = N + 1 : CNdbjh_type(N) = "批发总表"
                N = N + 1 : CNdbjh_type(N) = "批发待审核单总表"
                N = N + 1 : CNdbjh_type(N) = "结帐表_客户"
                N = N + 1 : CNdbjh_type(N) = "商品调拨数"
                N = N + 1 : CNdbjh_type(N) = "分发客户"
                For FoNr = 1 To N
                    SqlStr = "update [" & CNdbjh_type(FoNr) & "] set [客户编号]='" & Khxx.Khbh & "' where [客户编号]='" & Sou_Khbh & "'"
                    CNmain.RunSql(SqlStr.ToString)
                Next
                SqlStr = "update [收款单] set [单位类型_单位编号]='" & Khxx.Khbh & "' where [单位类型_单位编号]='" & Sou_Khbh & "' and [单位类型]='客户'"
                CNmain.RunSql(SqlStr.ToString)

                SqlStr = "update [库存动态表] set [单位编号]='" & Khxx.Khbh & "',[单位名称]='" & Khxx.Khmc & "' where [单位编号]='" & Sou_Khbh & "' and [业务]in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Db_zsd & "')"
                CNmain.RunSql(SqlStr.ToString)
                SqlStr = "update [微信小程序客户供应商登录] set [单位编号]='" & Khxx.Khbh & "',[单位名称]='" & Khxx.Khmc & "' where [单位编号]='" & Sou_Khbh & "' and [身份类型]='" & YwDj_DwType.Kh & "'"
                CNmain.RunSql(SqlStr.ToString)
            End If
            ' These updates find the 库存动态表 rows by the old code. When the code changed as well,
            ' those rows already received the new code and name in the block above, so only rows
            ' still carrying Sou_Khbh are touched. The login table is matched by the old name
            ' instead.
            If Sou_Khmc.ToUpper <> Khxx.Khmc.ToUpper Then
                SqlStr = "update [库存动态表] set  [单位名称]='" & Khxx.Khmc & "' where [单位编号]='" & Sou_Khbh & "' and [业务] in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Db_zsd & "')"
                CNmain.RunSql(SqlStr.ToString)
                SqlStr = "update [微信小程序客户供应商登录] set  [单位名称]='" & Khxx.Khmc & "' where [单位名称]='" & Sou_Khmc & "' and [身份类型]='" & YwDj_DwType.Kh & "'"
                CNmain.RunSql(SqlStr.ToString)
            End If
            ' With the ledger flag on, the opening-balance document is re-saved from the old code
            ' to the new one using Khxx.Zje. A failure jumps to RollbackJob and undoes the whole
            ' change, including the cascaded updates.
            If LOA_Int_qcjz_flag = 1 Then
                If Not KH_Save_qc_dj(Sou_Khbh, Khxx.Khbh, Khxx.Zje) Then
                    GoTo RollbackJob
                End If
            End If
            CNmain.Commit()
            MsgBox("客户更改成功！", MsgBoxStyle.Information)
            Return True
RollbackJob:
            CNmain.Rollback()
            Return False
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("更改失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sys_re_creat_ysk rebuilds the opening-balance document for every customer. The balance is
    ''' computed in SQL as 总金额-已收款-已预收-总去零, and each customer's code is passed as both source and
    ''' target to Set_KH_QCJE. The method stops and returns False at the first customer that fails,
    ''' so earlier customers stay rebuilt.
    ''' </summary>
    Public Function Sys_re_creat_ysk() As Boolean

        Dim jsdbr As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select 客户编号,总金额-已收款-已预收-总去零 as 金额 from 客户信息   ", jsdbr)
            While jsdbr.Read()
                If Set_KH_QCJE(jsdbr("客户编号"), jsdbr("客户编号"), jsdbr("金额")) = False Then
                    Return False
                End If
            End While

            Return True
        Catch ex As Exception
            MessageBox.Show("系统重建客户欠款失败" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(jsdbr) Then
                jsdbr.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Set_KH_QCJE is a wrapper around KH_Save_qc_dj that turns an exception into a message box and
    ''' a False result.
    ''' </summary>
    Public Function Set_KH_QCJE(ByVal Soukhbh As String, ByVal khbh As String, ByVal QCJE As Decimal) As Boolean
        Try
            If KH_Save_qc_dj(Soukhbh, khbh, QCJE) = False Then Return False
            Return True
        Catch ex As Exception
            MessageBox.Show("客户设置期初金额有误！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Kh_Je_Chg adds the four deltas to the stored totals of one customer in a single update. For
    ''' example, Zje 200 and Zsk 50 raise 总金额 by 200 and 已收款 by 50, which raises the derived balance
    ''' by 150. Negative values subtract. All-zero deltas return True without touching the database.
    ''' Otherwise the method returns True only when RunSql reports at least one affected row, so an
    ''' unknown code gives False.
    ''' </summary>
    Public Function Kh_Je_Chg(ByVal Khbh As String, ByVal Zje As Decimal, ByVal Zsk As Decimal, ByVal Zys As Decimal, ByVal Zql As Decimal) As Boolean
        If Khbh = "" Then Return False

        If Zje = 0 And Zsk = 0 And Zys = 0 And Zql = 0 Then Return True
        Dim Rds As Integer
        Try
            SqlStr = "update [客户信息] set [总金额]=[总金额] + " & Zje & ",[已收款]=[已收款] + " & Zsk & ",[已预收]=[已预收] + " & Zys & ",[总去零]=[总去零] + " & Zql & " where [客户编号]='" & Khbh & "'"
            CNmain.RunSql(SqlStr.ToString, Rds)
            If Rds > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("客户总金额变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Get_kh_qksx returns the customer's 欠款上限. It gives 0 for an empty code, a code with no row,
    ''' or a read error, so callers cannot tell "no limit stored" from "not found".
    ''' </summary>
    Public Function Get_kh_qksx(ByVal khbh As String) As Decimal
        If khbh = "" Then Return 0
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 欠款上限 from [客户信息]  where [客户编号]='" & khbh & "'"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then Return 0  '如果找到数据则需要进行处理
            Dbr.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(Dbr("欠款上限"))
        Catch ex As Exception
            MsgBox("读取客户欠款上限信息有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Get_kh_yszk returns the outstanding balance using the same formula as KH_Read and Get_kh_Je:
    ''' total minus received, prepaid and rounding-off. It returns 0 for an empty or unknown code
    ''' and after an error.
    ''' </summary>
    Public Function Get_kh_yszk(ByVal khbh As String) As Decimal
        If khbh = "" Then Return 0
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Dim Zje, Sk, Ys, Ql, Ret_ysje As Decimal
        Ret_ysje = 0 : Zje = 0 : Sk = 0 : Ys = 0 : Ql = 0
        Try
            SqlStr = "select 总金额,已收款,已预收,总去零 from [客户信息]  where [客户编号]='" & khbh & "'"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then Return 0  '如果找到数据则需要进行处理
            Dbr.Read()
            Zje = OC_DbFiledVal_Ret_DecimalVal(Dbr("总金额"))
            Sk = OC_DbFiledVal_Ret_DecimalVal(Dbr("已收款"))
            Ys = OC_DbFiledVal_Ret_DecimalVal(Dbr("已预收"))
            Ql = OC_DbFiledVal_Ret_DecimalVal(Dbr("总去零"))
            Ret_ysje = Zje - Sk - Ys - Ql
            Return Ret_ysje
        Catch ex As Exception
            MsgBox("读取客户欠款金额信息有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Get_kh_Je returns all four stored totals and the derived balance through ByRef parameters.
    ''' The parameters are zeroed before the lookup, so a False return always leaves them at 0
    ''' rather than at stale values.
    ''' </summary>
    Public Function Get_kh_Je(ByVal khbh As String, ByRef Ret_Zje As Decimal, ByRef Ret_skje As Decimal, ByRef Ret_ysje As Decimal, ByRef Ret_qlje As Decimal, ByRef Ret_yszk As Decimal) As Boolean
        If khbh = "" Then Return False
        Ret_Zje = 0 : Ret_skje = 0 : Ret_ysje = 0 : Ret_qlje = 0 : Ret_yszk = 0
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 总金额,已收款,已预收,总去零 from [客户信息]  where [客户编号]='" & khbh & "'"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then Return False  '如果找到数据则需要进行处理
            Dbr.Read()
            Ret_Zje = OC_DbFiledVal_Ret_DecimalVal(Dbr("总金额"))
            Ret_skje = OC_DbFiledVal_Ret_DecimalVal(Dbr("已收款"))
            Ret_ysje = OC_DbFiledVal_Ret_DecimalVal(Dbr("已预收"))
            Ret_qlje = OC_DbFiledVal_Ret_DecimalVal(Dbr("总去零"))
            Ret_yszk = Ret_Zje - Ret_skje - Ret_ysje - Ret_qlje
            Return True
        Catch ex As Exception
            MsgBox("读取客户金额信息有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function


    ''' <summary>
    ''' KH_Del deletes each listed customer from [客户信息] and [book批发折扣] in one transaction, after a
    ''' permission check. With the ledger flag on, it also saves a zero opening balance for each
    ''' deleted code. Any failure rolls back every deletion in the batch.
    ''' </summary>
    Public Function KH_Del(ByVal Khbh() As String) As Boolean       '删除 客户
        Dim CndbArrayNr As Integer
        Dim CNdbCmd As OleDb.OleDbCommand
        '权限控制
        If Not OC_Check_Ygqx("删除客户", True, "") Then Return False
        '检查是否选择了要删除的客户
        If Khbh.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个客户！", MsgBoxStyle.Information)
            Return False
        End If

        Dim CNdbjh_type(100) As String, FoNr As Integer
        N = 0
        ' Unlike KH_Chg, only these two tables are cleared. Rows in other tables that carry the
        ' deleted code are left in place.
        N = N + 1 : CNdbjh_type(N) = "客户信息"
        N = N + 1 : CNdbjh_type(N) = "book批发折扣"
        CNdbCmd = New OleDb.OleDbCommand
        CNmain.BeginTransaction()
        Try
            For CndbArrayNr = 0 To Khbh.GetUpperBound(0)
                For FoNr = 1 To N
                    SqlStr = "delete * from  [" & CNdbjh_type(FoNr) & "]  where [客户编号]='" & Khbh(CndbArrayNr) & "'"
                    CNmain.RunSql(SqlStr.ToString)
                Next
                If LOA_Int_qcjz_flag = 1 Then
                    ' A failed opening-balance save rolls back all deletions made so far in the
                    ' batch, including those for earlier codes.
                    If KH_Save_qc_dj(Khbh(CndbArrayNr), Khbh(CndbArrayNr), 0) = False Then
                        CNmain.Rollback()
                        Return False
                    End If
                End If
            Next CndbArrayNr
            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("删除客户出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Check_Exist_Khbh reports whether any row has exactly this code. On an error it shows a
    ''' message and returns False, the same as "not found", so callers such as KH_Add go on as if
    ''' the code were free.
    ''' </summary>
    Public Function Check_Exist_Khbh(ByVal Khbh As String) As Boolean
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 客户编号 from [客户信息] where [客户编号]='" & Khbh & "'"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox("检测客户编号是否存在的操作:出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Check_Exist_Khmc is the name counterpart of Check_Exist_Khbh, with the same False-on-error
    ''' behaviour.
    ''' </summary>
    Public Function Check_Exist_Khmc(ByVal Khmc As String) As Boolean
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 客户 from [客户信息] where [客户]='" & Khmc & "'"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox("检测客户是否存在的操作:出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Get_Khxx_To_structBhMc builds the code/name pairs used to fill customer combo boxes. It
    ''' lists only customers whose 停用 is false, ordered by name. It never returns an empty array:
    ''' with no rows, or after an error, it returns one element with an empty code and name.
    ''' </summary>
    Public Function Get_Khxx_To_structBhMc() As ComboboxBhMc.Struct_BhMc()
        Dim BhMcStruct() As ComboboxBhMc.Struct_BhMc = Nothing
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Dim i As Integer = -1
        Try
            SqlStr = "select [客户编号],[客户]  from [客户信息] where 停用=false order by 客户"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then
                ReDim BhMcStruct(0)
                BhMcStruct(0).Bh = ""
                BhMcStruct(0).Mc = ""
                Return BhMcStruct
            End If
            ' The same jump-first loop as in the MDB reader: Read() is tried before the first
            ' element is created, and i starts at -1 so the first row lands in element 0.
            GoTo readrec
nextrec:
            i = i + 1
            ReDim Preserve BhMcStruct(i)
            BhMcStruct(i).Bh = Dbr("客户编号").ToString
            BhMcStruct(i).Mc = Dbr("客户").ToString
readrec:
            If Dbr.Read Then
                GoTo nextrec
            End If
            Return BhMcStruct
        Catch ex As Exception
            MsgBox("读取客户信息到数组失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ReDim BhMcStruct(0)
            BhMcStruct(0).Bh = ""
            BhMcStruct(0).Mc = ""
            Return BhMcStruct
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function
    ''' <summary>
    ''' OPEN_window_KH_Add opens the customer form in add mode as a modal dialog and then reloads
    ''' the cached customer settings. It returns False only when the form refuses the add state.
    ''' </summary>
    Public Function OPEN_window_KH_Add() As Boolean
        '客户增加窗口
        Dim frm As New frmkh("")
        If frm Is Nothing OrElse frm.IsDisposed Then
            GoTo SubERRhandle
        End If
        If Not frm.Set_Window_Work_State("增加客户") Then
            frm.Dispose()
            Return False
        End If
        frm.ShowDialog()
        Call SysVal_read("客户")
        Return True
SubERRhandle:
        Return False
    End Function

    ''' <summary>
    ''' OPEN_window_KH_Look opens the customer form for one code. The form is opened in change mode
    ''' when the user holds the "更改客户" permission, and in view mode otherwise.
    ''' </summary>
    Public Function OPEN_window_KH_Look(ByVal bh As String) As Boolean
        '客户查看/更改 窗口
        If IsNothing(bh) Or bh = "" Then bh = ""
        Dim frm As New frmkh(bh), temp_title_text As String
        If frm Is Nothing OrElse frm.IsDisposed Then
            GoTo SubERRhandle
        End If
        temp_title_text = "查看客户"
        If OC_Check_Ygqx("更改客户", False, "") Then
            temp_title_text = "更改客户"
        End If
        If Not frm.Set_Window_Work_State(temp_title_text) Then
            frm.Dispose()
            Return False
        End If
        frm.ShowDialog()
        Return True
SubERRhandle:
        Return False
    End Function

    ''' <summary>
    ''' cmb_Select_bh_mc shows the single-select customer finder and writes the chosen code and name
    ''' into the two combo boxes. It returns False, without touching the boxes, when the dialog is
    ''' not confirmed.
    ''' </summary>
    Public Function cmb_Select_bh_mc(ByRef cmbbh As ComboBox, ByRef Cmbmc As ComboBox) As Boolean   '使用两个combobox进行公联时使用
        Dim frm1 As frmkh_Find, temp_prompt As String = "", temp_title_text As String = ""
        frm1 = New frmkh_Find
        If frm1 Is Nothing OrElse frm1.IsDisposed Then
            GoTo SubERRhandle
        End If
        If Not frm1.Set_Window_Work_State("单选") Then
            frm1.Dispose()
            Return False
        End If
        frm1.WindowState = FormWindowState.Normal
        If frm1.ShowDialog() <> DialogResult.OK Then
            GoTo NTSLIN
        End If
        ' Select_kh_2 and Select_khmc_2 are read into locals before the form is disposed, because
        ' their values are gone once the form is released.
        temp_prompt = frm1.Select_kh_2(0)
        temp_title_text = frm1.Select_khmc_2(0)

        cmbbh.Text = temp_prompt                '使用combobox进行联动时,如果直接用双击选择的方式，则返回了combobox后ByRef 参数丢失
        Cmbmc.Text = temp_title_text
        frm1.Dispose()
        Return True
NTSLIN:
        frm1.Dispose()
        Return False
SubERRhandle:
        Return False
    End Function

    ''' <summary>
    ''' Get_KH_New_khbh proposes the next customer code. It takes the highest existing code,
    ''' optionally within one category, and passes it to OC_Bh_Add_1. The ordering compares code
    ''' text, so of K9 and K10 the row K9 is the one taken. The method returns "" with a message
    ''' when no customer exists or the code cannot be advanced.
    ''' </summary>
    Public Function Get_KH_New_khbh(ByVal khlb As String) As String
        Dim Sou_bh As String = "", New_bh As String = ""
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select top 1 客户编号 from [客户信息] "
            If khlb <> "" Then
                SqlStr = SqlStr & " where 类别='" & khlb & "'"
            End If
            SqlStr = SqlStr & " order by 客户编号 desc"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then
                If khlb <> "" Then
                    MessageBox.Show("在类别 " & khlb & " 里没能找到一个客户，因此不能从上一个客户计算得出新的编号！")
                Else
                    MessageBox.Show("没能找到一个客户，因此不能从上一个客户计算得出新的编号！")
                End If
                Return ""
            End If
            Dbr.Read()
            Sou_bh = OC_DbFiledVal_Ret_StrVal(Dbr("客户编号")).Trim
            New_bh = OC_Bh_Add_1(Sou_bh)
            ' When OC_Bh_Add_1 returns its input unchanged, the code is treated as having no
            ' numeric tail to increment.
            If Sou_bh = New_bh Then
                If khlb <> "" Then
                    MessageBox.Show("在类别 " & khlb & " 里搜索到的最大编号 " & Sou_bh & " 的后面不是数字，不能生成新编号！")
                Else
                    MessageBox.Show("搜索到的最大编号 " & Sou_bh & " 的后面不是数字，不能生成新编号！")
                End If
                Return ""
            End If
            Return New_bh
        Catch ex As Exception
            MsgBox("获取新客户编号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Get_kh_ysk returns the customer's receivable balance as of the moment Rq.
    ''' LOA_Int_sqjc_comput_mode chooses between two methods. Mode 0 starts from the nearest earlier
    ''' closing in [结帐表_客户] and adds the unsettled part of non-void [收款单] rows dated after that
    ''' closing and before Rq. Any other mode starts from the current totals in [客户信息] and removes
    ''' the [收款单] rows dated on or after Rq. The method returns 0 after an error.
    ''' </summary>
    Public Function Get_kh_ysk(ByVal khbh As String, ByVal Rq As Date) As Decimal
        Dim Rets_qc As DateTime, ck_field_amount As Decimal = 0, CondStr As String, Sqlfrom As String
        Dim mddrdr_Read As OleDb.OleDbDataReader = Nothing
        Try
            If LOA_Int_sqjc_comput_mode = 0 Then
                Rets_qc = Get_Jz_Date(Rq) '获得比单据日期早且最近相邻的结帐日期
                ' When the closing lies exactly one second before Rq, no documents can fall
                ' between the closing and Rq. The closing balance alone is then the answer.
                If Rets_qc = Rq.AddSeconds(-1) Then
                    CondStr = "select 客户编号,结余金额 from 结帐表_客户 where 结帐日期=###" & Rets_qc.ToString(OC_format_DateTime) & "### and 客户编号='" & khbh & "'"
                    If Not IsNothing(mddrdr_Read) Then mddrdr_Read.Close()
                    CNmain.RunSql(CondStr.ToString, mddrdr_Read)
                    If mddrdr_Read.HasRows Then
                        mddrdr_Read.Read()
                        ck_field_amount = ck_field_amount + OC_DbFiledVal_Ret_DecimalVal(mddrdr_Read("结余金额"))  '期初结帐金额
                    End If
                Else
                    ' OC_Min_Date from Get_Jz_Date marks "no closing found". In that case every
                    ' receipt before Rq is summed instead.
                    If Rets_qc <> OC_Min_Date Then '说明有结帐
                        Sqlfrom = "select 客户编号,结余金额  "
                        Sqlfrom = Sqlfrom & " from 结帐表_客户 "
                        CondStr = Sqlfrom & _
                                 " where 结帐日期=###" & Rets_qc.ToString(OC_format_DateTime) & "### and 客户编号='" & khbh & "'"
                        If Not IsNothing(mddrdr_Read) Then mddrdr_Read.Close()
                        CNmain.RunSql(CondStr.ToString, mddrdr_Read)
                        If mddrdr_Read.HasRows Then
                            mddrdr_Read.Read()
                            ck_field_amount = ck_field_amount + OC_DbFiledVal_Ret_DecimalVal(mddrdr_Read("结余金额"))   '期初结帐金额
                        End If
                        Sqlfrom = "select  sum(单据金额-收款金额-去零金额-从预收款中扣除) as 动态金额  "
                        Sqlfrom = Sqlfrom & " from  收款单 "
                        ' Both bounds are strict, so documents stamped exactly at the closing time
                        ' or exactly at Rq are excluded.
                        CondStr = Sqlfrom & " where 日期 > ###" & Rets_qc.ToString(OC_format_DateTime) & "### and 日期< ###" & Rq.ToString(OC_format_DateTime) & "###"
                        CondStr = CondStr & " and 单位类型='客户' and 单位类型_单位编号= '" & khbh & "'"
                        CondStr = CondStr & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                        If Not IsNothing(mddrdr_Read) Then mddrdr_Read.Close()
                        CNmain.RunSql(CondStr.ToString, mddrdr_Read)
                        If mddrdr_Read.HasRows Then
                            mddrdr_Read.Read()
                            ck_field_amount = ck_field_amount + OC_DbFiledVal_Ret_DecimalVal(mddrdr_Read("动态金额"))  '动态期初金额
                        End If
                    Else        '没有找到结账数据
                        Sqlfrom = "select  sum(单据金额-收款金额-去零金额-从预收款中扣除) as 动态金额  "
                        Sqlfrom = Sqlfrom & " from  收款单 "
                        CondStr = Sqlfrom & " where  日期< ###" & Rq.ToString(OC_format_DateTime) & "###"
                        CondStr = CondStr & " and 单位类型='客户' and 单位类型_单位编号= '" & khbh & "'"
                        CondStr = CondStr & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                        If Not IsNothing(mddrdr_Read) Then mddrdr_Read.Close()
                        CNmain.RunSql(CondStr.ToString, mddrdr_Read)
                        If mddrdr_Read.HasRows Then
                            mddrdr_Read.Read()
                            ck_field_amount = ck_field_amount + OC_DbFiledVal_Ret_DecimalVal(mddrdr_Read("动态金额"))  '动态期初金额
                        End If
                    End If
                End If
            Else    '以上代码用“结帐表+结帐日期后的未收款相关单据”的方式进行统计，计算量大，结果会因为数据库里的最后结帐日期不同导致两次结果不同，但支持跨期查询
                '现改用 库存动态表方式，也就是说每张单据都保存它的结余库存，类似汇结一样，只是能在一张单据里获取库存结余，而不用扫描全部单据才能获得结余
                Dim sqlgroup_str As String = "", strsel As String = ""
                ' This subquery sums the receipts on or after Rq. Subtracting that sum from the
                ' present balance gives the balance at Rq. For example, a current balance of 1000
                ' - 300 - 100 - 0 = 600 and receipts of 150 since Rq give 450.
                sqlgroup_str = "select 单位类型_单位编号 as 客户编号,sum(单据金额-收款金额-去零金额) as 收款单金额  "
                sqlgroup_str = sqlgroup_str & " from 收款单 "
                sqlgroup_str = sqlgroup_str & " where  日期>= ###" & Rq.ToString(OC_format_DateTime) & "###"
                sqlgroup_str = sqlgroup_str & " and  单位类型='客户' "
                sqlgroup_str = sqlgroup_str & " and 单位类型_单位编号='" & khbh & "'"
                sqlgroup_str = sqlgroup_str & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                sqlgroup_str = sqlgroup_str & " group by 单位类型_单位编号 "
                ' The left join leaves fkd.收款单金额 NULL when there are no receipts since Rq. Access
                ' needs iif(ISNULL(..)) to fall back to the plain balance, while other engines use
                ' the two-argument ISNULL on the whole expression to reach the same result.
                Select Case LOC_Str_DbType
                    Case "access"
                        strsel = "select kh.客户编号, kh.客户,  ( iif(ISNULL(fkd.收款单金额),kh.总金额-kh.已收款-kh.已预收-kh.总去零,kh.总金额-kh.已收款-kh.已预收-kh.总去零-fkd.收款单金额))   as 上期结存金额 "
                    Case Else
                        strsel = "select kh.客户编号, kh.客户, ( ISNULL(kh.总金额-kh.已收款-kh.已预收-kh.总去零-fkd.收款单金额,kh.总金额-kh.已收款-kh.已预收-kh.总去零)  )   as 上期结存金额 "
                End Select
                strsel = strsel & " from 客户信息 as kh left join (" & sqlgroup_str & ") as fkd on kh.客户编号=fkd.客户编号"
                strsel = strsel & " where kh.客户编号='" & khbh & "'"

                If Not IsNothing(mddrdr_Read) Then mddrdr_Read.Close()
                CNmain.RunSql(strsel, mddrdr_Read)
                If mddrdr_Read.HasRows Then
                    mddrdr_Read.Read()
                    ck_field_amount = ck_field_amount + OC_DbFiledVal_Ret_DecimalVal(mddrdr_Read("上期结存金额"))  '动态期初金额
                End If
            End If
            Return ck_field_amount
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Assigning to the function name sets the return value to 0 for the error path. The
            ' Finally block still runs afterwards.
            Get_kh_ysk = 0
        Finally
            If Not IsNothing(mddrdr_Read) Then
                mddrdr_Read.Close()
            End If
            Prompt_Proc_Close()
        End Try
    End Function

    ''' <summary>
    ''' Get_kh_DefaultDjType returns the customer's price rule and remembered-price setting through
    ''' ByRef parameters. The defaults are "批发折扣1" and "是". A Nothing code, or a code with no row,
    ''' keeps the defaults and still returns True. Only an exception returns False.
    ''' </summary>
    Public Function Get_kh_DefaultDjType(ByVal Khbh As String, ByRef DefaultDjType As String, ByRef JyDj As String) As Boolean
        DefaultDjType = "批发折扣1"
        JyDj = "是"
        If IsNothing(Khbh) Then Return True
        Dim mddrdr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select [单价取值],[优先使用记忆的单价] from [客户信息] where [客户编号]='" & Khbh & "'"
            CNmain.RunSql(SqlStr, mddrdr)
            If mddrdr.HasRows Then
                mddrdr.Read()
                DefaultDjType = OC_DbFiledVal_Ret_StrVal(mddrdr("单价取值"))

                ' Stored values are normalised here. "零售价" becomes "零售折扣", and an empty value or
                ' "批价1" to "批价3" fall back to "批发折扣1". Any other text passes through unchanged.
                If DefaultDjType = "零售价" Then DefaultDjType = "零售折扣"
                If DefaultDjType = "" Or DefaultDjType = "批价1" Or DefaultDjType = "批价2" Or DefaultDjType = "批价3" Then DefaultDjType = "批发折扣1"

                JyDj = OC_DbFiledVal_Ret_StrVal(mddrdr("优先使用记忆的单价"))
                If JyDj = "" Then JyDj = "是"
            End If
            Return True
        Catch ex As Exception
            MsgBox("读取客户默认单价取值时出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(mddrdr) = False Then
                mddrdr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Get_kh_ZK picks the discount for item bkid and customer khbh. When remembered prices are
    ''' preferred, it first tries the most recent sale in the current store. If that gives nothing
    ''' above 0 (the store lookup returns -1 when disabled or not found), it asks Class_SP for the
    ''' customer's discount. Otherwise it takes the item's discount under the customer's price rule.
    ''' </summary>
    Public Function Get_kh_ZK(ByVal khbh As String, ByVal bkid As Long) As Decimal
        Dim temp_danjia_type As String = "批发折扣1", temp_jydj As String = "是", temp_zk As Decimal
        Call Get_kh_DefaultDjType(khbh, temp_danjia_type, temp_jydj)
        Dim ckdj_oc As New Class_SP
        If temp_jydj = "是" Then
            '从本门店搜索
            '由于读取折扣的函数找不到时提示了一次 ，所以在这里要防止调用了两次 ，从函数Get_kh_zk_from_storename里的不要提示，在这里如果没有找到再提示一次
            temp_zk = Get_kh_zk_from_storename(khbh, bkid, "")  '当前门店
            If temp_zk > 0 Then Return temp_zk
            Return ckdj_oc.Get_kh_zk(bkid, khbh, temp_danjia_type)
        Else
            Return ckdj_oc.Get_Sp_zk(bkid, temp_danjia_type)
        End If
    End Function
    ''' <summary>
    ''' Get_kh_zk_from_storename returns the discount on the newest valid sale, not a return, of
    ''' item bkid to this customer in the given store. An empty store name means the current store.
    ''' It returns -1 when the feature flag LOA_Int_pf_zk_get_from_storename is 0, when no sale is
    ''' found, or after an error, so callers test for a value above 0.
    ''' </summary>
    Public Function Get_kh_zk_from_storename(ByVal khbh As String, ByVal bkid As Long, ByVal storename As String) As Decimal
        If LOA_Int_pf_zk_get_from_storename = 0 Then Return -1
        If storename = "" Then storename = OC_Curr_StoreName
        Dim str_Find As String = "", Mddrdr_read As OleDb.OleDbDataReader = Nothing
        Try
            str_Find = "select top 1 mx.折扣 from 批发明细表  as mx left join 批发总表  as zb on mx.单据编号=zb.单据编号 where mx.bkid=" & bkid & " and zb.客户编号='" & khbh & "' and zb.门店名称='" & storename & "' and zb.退货='销售' and zb.作废='有效' order by zb.日期 desc"
            CNmain.RunSql(str_Find, Mddrdr_read)
            If Not Mddrdr_read.HasRows Then Return -1  '说明没有找到'如果找到数据则需要进行处理
            Mddrdr_read.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(Mddrdr_read("折扣"))
        Catch ex As Exception
            MessageBox.Show("依据门店 和 客户 ,获取商品的最新销售折扣, 失败!" & vbCrLf & ex.Message)
            Return -1
        Finally
            If Not IsNothing(Mddrdr_read) Then
                Mddrdr_read.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Select_Bh opens the single-select finder and returns only the chosen code, or "" when the
    ''' window cannot enter that state or the user cancels.
    ''' </summary>
    Public Function Select_Bh() As String  '打开 客户 查找对话框 ,并返回用户选择的值， 只返回编号
        Dim frm As New frmkh_Find
        If Not frm.Set_Window_Work_State("单选") Then
            frm.Dispose()
            Return ""
        End If
        frm.WindowState = FormWindowState.Normal
        If frm Is Nothing OrElse frm.IsDisposed Then
            Return ""
        End If
        If frm.ShowDialog() <> DialogResult.OK Then
            frm.Dispose()
            Return ""
        End If
        Dim Ret_bh As String = frm.Select_kh_2(0)
        frm.Dispose()
        Return Ret_bh
    End Function

    ''' <summary>
    ''' Select_Mc works like Select_Bh but returns the chosen name from Select_khmc_2.
    ''' </summary>
    Public Function Select_Mc() As String  '打开 客户 查找对话框 ,并返回用户选择的值， 只返回名称
        Dim frm As New frmkh_Find
        If Not frm.Set_Window_Work_State("单选") Then
            frm.Dispose()
            Return ""
        End If
        frm.WindowState = FormWindowState.Normal
        If frm Is Nothing OrElse frm.IsDisposed Then
            Return ""
        End If
        If frm.ShowDialog() <> DialogResult.OK Then
            frm.Dispose()
            Return ""
        End If
        Dim Ret_mc As String = frm.Select_khmc_2(0)
        frm.Dispose()
        Return Ret_mc
    End Function

    ''' <summary>
    ''' Get_Sqqk fills two labels for a sales document. qk1 shows the previous valid document of
    ''' this customer, taken as the highest document number below Djbh by text order, with its
    ''' receivable. Its Tag keeps that number for a click handler. qk2 shows the customer's
    ''' accumulated balance from Get_kh_Je. The returned string is the empty Retstr on every path,
    ''' and errors are swallowed silently.
    ''' </summary>
    Public Function Get_Sqqk(ByVal khbh As String, ByVal Djbh As String, ByRef qk1 As Label, ByRef qk2 As Label) As String
        Dim Dbr As OleDb.OleDbDataReader = Nothing, Retstr As String = ""
        ' Both labels are cleared and qk1 reset to black with an empty Tag first, so a customer
        ' without an earlier document shows no stale link.
        qk1.Text = "" : qk2.Text = "" : qk1.ForeColor = Color.Black : qk1.Tag = ""
        Dim yfkje, Zcsk, Zcys, Zcql, Zyis As Decimal
        Try
            If khbh = "" Or Djbh = "" Then Return Retstr
            Call Get_kh_Je(khbh, yfkje, Zcsk, Zcys, Zcql, Zyis)
            CNmain.RunSql("select top 1 单据编号,日期,应收款 " & _
                " from 批发总表 where 单据编号 < '" & Djbh & "' and 客户编号='" & khbh & "' and 作废='" & YwDj_Zt.YXDJ & "'" & _
                " order by 单据编号 desc", Dbr)
            If Dbr.HasRows Then
                Dbr.Read()
                qk1.Text = "上单:" & Dbr("单据编号").ToString & "，应收:" & CType(Dbr("应收款"), Decimal).ToString(LOA_Str_dj_xsd) & " 【点击查看】"
                qk1.ForeColor = Color.Blue
                qk1.Tag = Dbr("单据编号").ToString
            End If
            qk2.Text = "累计:" & Zyis.ToString(LOA_Str_dj_xsd) & "元"
            Return Retstr
        Catch ex As Exception
            Return Retstr
        Finally
            If Not IsNothing(Dbr) Then
                Dbr.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Check_Stop_Khbh_FLag returns the 停用 flag for a code. An unknown code or a read error gives
    ''' False, so such a customer is treated as active.
    ''' </summary>
    Public Function Check_Stop_Khbh_FLag(ByVal Khbh As String) As Boolean
        Dim Dbr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 停用 from [客户信息] where [客户编号]='" & Khbh & "'"
            CNmain.RunSql(SqlStr.ToString, Dbr)
            If Not Dbr.HasRows Then Return False
            Dbr.Read()
            Return OC_DbFiledVal_Ret_BooleanVal(Dbr("停用"))
        Catch ex As Exception
            MsgBox("检测客户是否停用失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Dbr) Then Dbr.Close()
        End Try
    End Function

End Class
