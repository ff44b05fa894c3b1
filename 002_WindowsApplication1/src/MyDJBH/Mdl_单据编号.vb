' Builds new document numbers for each business type from a row in [单据编号定义] that holds a prefix, a
' middle code, a serial width and a current serial. GetORSet_New_Djbh reads that row through
' Get_dj_AllVal and expands the middle code into date, store or machine text. It then appends a
' zero-padded serial and probes the type's header table through Check_Djbh_Exist until it finds an
' unused number. The serial comes either from the stored counter, which can be written back, or
' from the largest existing number found by new_Djbh_get_max_lsh. Retail types can instead take a
' timestamp-and-random suffix, and Option Compare Text makes the string = and Select Case tests
' here ignore case.
Option Compare Text

Imports System.Text
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports WindowsApplication1.MyProg

Namespace MyDJBH
Module Mdl_单据编号
    ''' <summary>
    ''' Shared by the query builders here; each method assigns a fresh StringBuilder before
    ''' appending, so no text from an earlier call carries over.
    ''' </summary>
    Dim SqlStr As New StringBuilder
    ''' <summary>
    ''' Set by Check_Djbh_Exist when its query fails, cleared at the start of each call.
    ''' </summary>
    Private Djbh_Check_Failed As Boolean = False

    ''' <summary>
    ''' Returns the stored current serial for the type, or 1 when no definition row exists or the
    ''' read fails after showing an error box.
    ''' </summary>
    Private Function aGet_dj_Currlsh(ByVal ywlx As String) As Integer
        Dim DR As OleDbDataReader = Nothing
        Try

            SqlStr = New StringBuilder
            SqlStr.Append("select 当前流水号 from [单据编号定义] where [单据类型]='").Append(Replace(ywlx, "'", "''")).Append("'")
            ' RunSql fills DR by reference; the Finally block closes it on every path, including
            ' the early Exit Function branches.
            CNmain.RunSql(SqlStr.ToString, DR)
            If Not DR.HasRows Then
                aGet_dj_Currlsh = 1
                Exit Function
            End If
            DR.Read()
            aGet_dj_Currlsh = OC_DbFiledVal_Ret_IntegetVal(DR.Item("当前流水号"))
            Exit Function
        Catch ex As Exception
            MsgBox("读取单据编号的当前流水号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            aGet_dj_Currlsh = 1
            Exit Function
        Finally
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the stored prefix, or an empty string when the type has no row or the read fails.
    ''' </summary>
    Public Function aGet_dj_First(ByVal ywlx As String) As String
        Dim DR As OleDbDataReader = Nothing
        Try

            SqlStr = New StringBuilder
            SqlStr.Append("select 前缀 from [单据编号定义] where [单据类型]='").Append(Replace(ywlx, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, DR)
            If Not DR.HasRows Then
                aGet_dj_First = ""
                Exit Function
            End If
            DR.Read()
            aGet_dj_First = OC_DbFiledVal_Ret_StrVal(DR.Item("前缀"))
            Exit Function
        Catch ex As Exception
            MsgBox("读取单据编号的前缀出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            aGet_dj_First = ""
            Exit Function
        Finally
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the middle code exactly as stored, not its expansion into date or store text; empty
    ''' when there is no row or the read fails.
    ''' </summary>
    Public Function aGet_dj_Mid(ByVal ywlx As String) As String
        Dim DR As OleDbDataReader = Nothing
        Try

            SqlStr = New StringBuilder
            SqlStr.Append("select 中间 from [单据编号定义] where [单据类型]='").Append(Replace(ywlx, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, DR)
            If Not DR.HasRows Then
                aGet_dj_Mid = ""
                Exit Function
            End If
            DR.Read()
            aGet_dj_Mid = OC_DbFiledVal_Ret_StrVal(DR.Item("中间"))
            Exit Function
        Catch ex As Exception
            MsgBox("读取单据编号的中间码出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            aGet_dj_Mid = ""
            Exit Function
        Finally
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function
    ''' <summary>
    ''' Falls back to 4 when there is no row, the read fails, or the stored width is zero or
    ''' negative, so callers always get a positive digit count.
    ''' </summary>
    Public Function Get_dj_End(ByVal ywlx As String) As Integer
        Dim DR As OleDbDataReader = Nothing
        Dim Dj_End As Integer
        Try

            SqlStr = New StringBuilder
            SqlStr.Append("select 流水号位数 from [单据编号定义] where [单据类型]='").Append(Replace(ywlx, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, DR)
            If Not DR.HasRows Then
                Get_dj_End = 4
                Exit Function
            End If
            DR.Read()
            Dj_End = OC_DbFiledVal_Ret_IntegetVal(DR.Item("流水号位数"))
            If Dj_End <= 0 Then Dj_End = 4
            Get_dj_End = Dj_End
            Exit Function
        Catch ex As Exception
            MsgBox("读取单据编号的流水号位数出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Get_dj_End = 4
            Exit Function
        Finally
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads all four settings in one query into the ByRef arguments. It returns False when the
    ''' type has no row, leaving the arguments as the caller set them, or when the query fails. A
    ''' width below 1 becomes 4, matching Get_dj_End.
    ''' </summary>
    Private Function Get_dj_AllVal(ByVal ywlx As String, ByRef DJ_First As String, ByRef DJ_Mid As String, ByRef DJ_End As Integer, ByRef DJ_Currlsh As Integer) As Boolean
        Dim DR As OleDbDataReader = Nothing
        Try

            SqlStr = New StringBuilder
            SqlStr.Append("select 前缀,中间,流水号位数,当前流水号 from [单据编号定义] where [单据类型]='").Append(Replace(ywlx, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, DR)
            If Not DR.HasRows Then
                Return False
            End If

            DR.Read()
            DJ_First = OC_DbFiledVal_Ret_StrVal(DR.Item("前缀"))
            DJ_Mid = OC_DbFiledVal_Ret_StrVal(DR.Item("中间"))
            DJ_End = OC_DbFiledVal_Ret_IntegetVal(DR.Item("流水号位数"))
            If DJ_End < 1 Then DJ_End = 4
            DJ_Currlsh = OC_DbFiledVal_Ret_IntegetVal(DR.Item("当前流水号"))
            Return True
        Catch ex As Exception
            MsgBox("读取单据编号的前缀出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the new number, or an empty string on any failure. Update_Db_Flag writes the
    ''' advanced counter back. With Have_Lsh_Flag False it returns only the prefix plus the expanded
    ''' middle, with no existence check and no counter update.
    ''' </summary>
    Public Function GetORSet_New_Djbh(ByVal ywlx As String, ByVal Update_Db_Flag As Boolean, Optional ByVal Have_Lsh_Flag As Boolean = True) As String
        Dim DJ_First As String = ""
        Dim DJ_Mid As String = ""
        Dim DJ_End As Integer = 4
        Dim DJ_Currlsh As Integer = 1

        Dim New_Djbh_First_Mid_Str As String = ""
        Dim Add_lsh_Get_max_Flag As Boolean = False

        Dim New_Djbh As String = ""
        Dim Real_New_Djbh As String, LSH As String
        Dim i As Integer, max_lsh As Long

        Try
            If Not Get_dj_AllVal(ywlx, DJ_First, DJ_Mid, DJ_End, DJ_Currlsh) Then
                Return ""
            End If

            ' Max-lookup mode applies only when this setting is 1 and the middle code contains the
            ' date. Since the searched prefix then includes today's date, a new day finds no match
            ' and the serial starts again at 1. IndexOf is a .NET call, so Option Compare Text
            ' does not apply to it.
            If LOA_Int_ywdjbh_rq_lsh_day_1 = 1 And DJ_Mid.IndexOf("日期") >= 0 Then
                Add_lsh_Get_max_Flag = True
            End If

            New_Djbh_First_Mid_Str &= DJ_First
            ' Known codes append today's date as yyyyMMdd and/or the current store name, store
            ' code or machine code, in the order named. Any other text is copied literally, so a
            ' middle of "X" yields prefix & "X".
            Select Case DJ_Mid
                Case "日期"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                Case "日期+门店名称"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreName
                Case "门店名称"
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreName
                Case "日期+门店编号"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreBh
                Case "门店编号"
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreBh
                Case "机器编号"
                    New_Djbh_First_Mid_Str &= OC_Curr_jqbh
                Case "门店编号+机器编号"
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreBh
                    New_Djbh_First_Mid_Str &= OC_Curr_jqbh
                Case "日期+机器编号"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                    New_Djbh_First_Mid_Str &= OC_Curr_jqbh
                Case Else
                    New_Djbh_First_Mid_Str &= DJ_Mid
            End Select

            '领书单和领书退货单 可以不要那个100位 流水号
            If (ywlx = YwDj_Type.Lsd Or ywlx = YwDj_Type.Lsthd) And LOA_Int_Qtls_djbh_datetime = 1 Then

                ' In this mode, retail sale and return numbers skip the counter. The suffix is a
                ' timestamp plus random digits, regenerated until Check_Djbh_Exist reports it
                ' free. The counter is neither read nor written, and a failed check returns an
                ' empty string instead of retrying.
                Real_New_Djbh = New_Djbh_First_Mid_Str & LSD_creat_datetime_lsh()
                Do Until Check_Djbh_Exist(ywlx, Real_New_Djbh) = True
                    If Djbh_Check_Failed Then Return ""

                    Real_New_Djbh = New_Djbh_First_Mid_Str & LSD_creat_datetime_lsh()
                Loop
                Return Real_New_Djbh

            End If

            ' From here Real_New_Djbh serves only as the prefix passed to the max lookup.
            Real_New_Djbh = New_Djbh_First_Mid_Str
            If Have_Lsh_Flag = True Then
                LSH = ""
                Do
                    LSH = ""
                    ' Builds a custom numeric format of DJ_End zeros: width 4 gives "0000", so
                    ' serial 7 formats as "0007". A serial with more digits than the width prints
                    ' in full, e.g. 12345.
                    For i = 1 To DJ_End
                        LSH &= "0"
                    Next

                    If Add_lsh_Get_max_Flag Then
                        '添加所谓的最大流水号的方式生成
                        max_lsh = new_Djbh_get_max_lsh(ywlx, Real_New_Djbh, DJ_End)
                        ' -1 means the lookup failed. Clearing the flag makes later passes and the
                        ' final write-back use the stored counter instead.
                        If max_lsh = -1 Then
                            Add_lsh_Get_max_Flag = False
                            LSH = New_Djbh_First_Mid_Str & DJ_Currlsh.ToString(LSH)
                        Else
                            LSH = New_Djbh_First_Mid_Str & max_lsh.ToString(LSH)
                        End If
                    Else
                        '一般是这种方式生成
                        LSH = New_Djbh_First_Mid_Str & DJ_Currlsh.ToString(LSH)
                    End If
                  

                    ' Stops when a candidate repeats the last one found taken. In max-lookup mode
                    ' the query returns the same value on each pass, so a taken candidate would
                    ' otherwise come back forever. The counter path changes the candidate on every
                    ' pass.
                    If LSH = New_Djbh Then
                        MessageBox.Show("软件不要核算出新的单号,请检查系统设置--单据编号 设置是否正确!")
                        Return ""
                    End If

                    ' False means the number is already used (if it could not be checked, give
                    ' up). Remember it and step the counter. True means it is free, so stop.
                    If Check_Djbh_Exist(ywlx, LSH) = False Then
                        If Djbh_Check_Failed Then Return ""
                        ' New_Djbh keeps the taken candidate for the repeat test above.
                        New_Djbh = LSH
                        DJ_Currlsh += 1
                    Else
                        Exit Do
                    End If
                Loop

                ' The stored counter becomes one past the serial just issued, e.g. issuing 0007
                ' stores 8, which the next call tries first. Numbers from the max lookup leave the
                ' counter unchanged.
                If Update_Db_Flag Then
                    If Not Add_lsh_Get_max_Flag Then
                        Update_DJ_Currlsh(ywlx, DJ_Currlsh + 1)
                    End If
                End If
                Return LSH
            Else
                Return New_Djbh_First_Mid_Str
            End If

        Catch ex As Exception
            MessageBox.Show("生成新的单据编号失败！" & vbCrLf & ex.Message)
            Return ""
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Finds the next serial from the largest existing number in the type's header table that
    ''' starts with the given prefix followed by DJ_End characters. Returns that serial plus 1, 1
    ''' when nothing usable matches, 0 for an unmapped type and -1 after a failure.
    ''' </summary>
    Private Function new_Djbh_get_max_lsh(ByVal ywlx As String, ByVal djbh_first_mid_text As String, ByVal DJ_End As Integer) As Long
        Dim DR As OleDbDataReader = Nothing
        Dim SQL_where_str As String = ""

        Try
            ' Quotes are doubled before the prefix goes into the SQL literal.
            djbh_first_mid_text = Replace(djbh_first_mid_text, "'", "''")

            Dim Sq_end_str As String = ""
            ' Each underscore in a LIKE pattern matches exactly one character, so width 4 gives
            ' "____" and only numbers of prefix length plus 4 match. With equal lengths, the text
            ' max of zero-padded serials equals their numeric max.
            For i As Integer = 1 To DJ_End
                Sq_end_str &= "_"
            Next

            Select Case ywlx
                Case YwDj_Type.Sjyd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 图书预订总表 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Lsd, YwDj_Type.Lsthd
                    ' The retail pattern adds %, so numbers with extra trailing text also match,
                    ' such as those ending in "-wsc", which is stripped below.
                    SQL_where_str = "select max(单据编号) as maxdjbh from 零售总表 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "%'"
                Case YwDj_Type.Pf_zsd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 批发总表 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Pf_ydd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 批发待审核单总表 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Jh_zsd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 进货总表 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Jh_ydd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 进货待审核单总表 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Bs_zsd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 报损单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Bs_ydd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 报损待审核单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.By_zsd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 报溢单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.By_ydd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 报溢待审核单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Fyzc
                    SQL_where_str = "select max(单据编号) as maxdjbh from 费用支出 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Qtsr
                    SQL_where_str = "select max(单据编号) as maxdjbh from 其它收入 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Hycz
                    SQL_where_str = "select max(单据编号) as maxdjbh from 会员充值记录表 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Pd_zsd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 盘点单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Pd_ydd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 盘点待审核单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Skd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 收款单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Fkd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 付款单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Db_zsd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 调拨单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Db_ydd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 调拨待审核单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Zc_zsd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 转仓单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
                Case YwDj_Type.Zc_ydd
                    SQL_where_str = "select max(单据编号) as maxdjbh from 转仓待审核单 where 单据编号 like '" & djbh_first_mid_text & Sq_end_str & "'"
            End Select

            If SQL_where_str = "" Then
                Return 0
            End If

            CNmain.RunSql(SQL_where_str, DR)
            If DR.HasRows Then
                DR.Read()
                Dim max_djbh As String = OC_DbFiledVal_Ret_StrVal(DR.Item("maxdjbh"))

                ' The last DJ_End characters are taken as the serial: prefix "P", width 4 and max
                ' "P0012-wsc" give "P0012", then "0012", so the result is 13. A value shorter than
                ' DJ_End makes Substring throw, and the call returns -1.
                max_djbh = max_djbh.Replace("-wsc", "")
                Dim LSH As String = "0"
                ' An empty max gives "0", which is numeric, so the result is 1.
                If max_djbh = "" Then
                    LSH = "0"
                Else
                    LSH = max_djbh.Substring(max_djbh.Length - DJ_End, DJ_End)
                End If


                ' A non-numeric tail, such as letters, starts the serial at 1.
                If IsNumeric(LSH) Then
                    Dim max_lsh As Long = OC_DbFiledVal_Ret_LongVal(LSH)
                    Return max_lsh + 1
                Else
                    '还没有这个编号
                    Return 1
                End If

            Else
                '当天第一个单据
                Return 1
            End If

        Catch ex As Exception
            MessageBox.Show("单据编号,计算当日最新流水号失败！" & vbCrLf & ex.Message)
            Return -1
        Finally
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function
    ''' <summary>
    ''' Builds the suffix from the current time as yyMMddHHmmss, three millisecond digits and an
    ''' unpadded random number from 0 to 998, so it is 16 to 18 characters long.
    ''' </summary>
    Public Function LSD_creat_datetime_lsh() As String
        Dim Sys_lsh_Format = "yyMMddHHmmss"

        Dim rnd As Object = New Random
        Return String.Format("{0}{1}", DateTime.Now.ToString(Sys_lsh_Format) & Now.Millisecond.ToString("000"), rnd.Next(999))
    End Function

    ''' <summary>
    ''' Uses the same prefix and counter logic as GetORSet_New_Djbh but has no retail timestamp
    ''' branch, no max lookup and no repeat guard. Every False from Check_Djbh_Exist advances the
    ''' counter. When Update_Db_Flag is set, the stored counter becomes one past the issued serial.
    ''' </summary>
    Public Function old_GetORSet_New_Djbh(ByVal ywlx As String, ByVal Update_Db_Flag As Boolean, Optional ByVal Have_Lsh_Flag As Boolean = True) As String
        Dim DJ_First As String = ""
        Dim DJ_Mid As String = ""
        Dim DJ_End As Integer = 4
        Dim DJ_Currlsh As Integer = 1

        Dim New_Djbh_First_Mid_Str As String = ""

        Try
            If Not Get_dj_AllVal(ywlx, DJ_First, DJ_Mid, DJ_End, DJ_Currlsh) Then
                Return ""
            End If

            New_Djbh_First_Mid_Str &= DJ_First
            Select Case DJ_Mid
                Case "日期"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                Case "日期+门店名称"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreName
                Case "门店名称"
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreName
                Case "日期+门店编号"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreBh
                Case "门店编号"
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreBh
                Case "机器编号"
                    New_Djbh_First_Mid_Str &= OC_Curr_jqbh
                Case "门店编号+机器编号"
                    New_Djbh_First_Mid_Str &= OC_Curr_StoreBh
                    New_Djbh_First_Mid_Str &= OC_Curr_jqbh
                Case "日期+机器编号"
                    New_Djbh_First_Mid_Str &= Today.ToString("yyyyMMdd")
                    New_Djbh_First_Mid_Str &= OC_Curr_jqbh
                Case Else
                    New_Djbh_First_Mid_Str &= DJ_Mid
            End Select

            If Have_Lsh_Flag = True Then
                Dim NewDjbh As String = ""
                Dim lsh As String = ""
                Do

                    lsh = ""
                    For i As Integer = 1 To DJ_End
                        lsh &= "0"
                    Next
                    ' E.g. prefix "P", width 4 and counter 12 give "P0012".
                    NewDjbh = New_Djbh_First_Mid_Str & DJ_Currlsh.ToString(lsh)

                    If Check_Djbh_Exist(ywlx, NewDjbh) = False Then
                        DJ_Currlsh += 1
                    Else
                        Exit Do
                    End If
                Loop

                If Update_Db_Flag Then
                    Update_DJ_Currlsh(ywlx, DJ_Currlsh + 1)
                End If
                Return NewDjbh
            Else
                Return New_Djbh_First_Mid_Str
            End If


        Catch ex As Exception
            MessageBox.Show("生成新的单据编号失败！" & vbCrLf & ex.Message)
            Return ""
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Returns True when NO row holds NewDjbh, meaning the number is free. It returns False when
    ''' the number exists, when the type is unmapped, or when the query fails, so callers that test
    ''' only the result treat all three as taken. A failed query also sets Djbh_Check_Failed.
    ''' </summary>
    Private Function Check_Djbh_Exist(ByVal ywlx As String, ByVal NewDjbh As String) As Boolean
        Dim DR As OleDbDataReader = Nothing
        Dim sq As String = ""

        ' Cleared first so the flag describes only this call. Callers read it right after a False
        ' result to tell a failed query from a taken number.
        Djbh_Check_Failed = False
        Try
            NewDjbh = Replace(NewDjbh, "'", "''")

            ' Uses the same type-to-table mapping as new_Djbh_get_max_lsh, so a type added to one
            ' Select belongs in the other too. Sale and return types share the retail table, so
            ' their numbers are checked against each other.
            Select Case ywlx
                Case YwDj_Type.Sjyd
                    sq = "select top 1 单据编号 from 图书预订总表 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Lsd, YwDj_Type.Lsthd
                    sq = "select top 1 单据编号 from 零售总表 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Pf_zsd
                    sq = "select top 1 单据编号 from 批发总表 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Pf_ydd
                    sq = "select top 1 单据编号 from 批发待审核单总表 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Jh_zsd
                    sq = "select top 1 单据编号 from 进货总表 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Jh_ydd
                    sq = "select top 1 单据编号 from 进货待审核单总表 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Bs_zsd
                    sq = "select top 1 单据编号 from 报损单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Bs_ydd
                    sq = "select top 1 单据编号 from 报损待审核单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.By_zsd
                    sq = "select top 1 单据编号 from 报溢单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.By_ydd
                    sq = "select top 1 单据编号 from 报溢待审核单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Fyzc
                    sq = "select top 1 单据编号 from 费用支出 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Qtsr
                    sq = "select top 1 单据编号 from 其它收入 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Hycz
                    sq = "select top 1 单据编号 from 会员充值记录表 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Pd_zsd
                    sq = "select top 1 单据编号 from 盘点单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Pd_ydd
                    sq = "select top 1 单据编号 from 盘点待审核单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Skd
                    sq = "select top 1 单据编号 from 收款单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Fkd
                    sq = "select top 1 单据编号 from 付款单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Db_zsd
                    sq = "select top 1 单据编号 from 调拨单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Db_ydd
                    sq = "select top 1 单据编号 from 调拨待审核单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Zc_zsd
                    sq = "select top 1 单据编号 from 转仓单 where 单据编号='" & NewDjbh & "'"
                Case YwDj_Type.Zc_ydd
                    sq = "select top 1 单据编号 from 转仓待审核单 where 单据编号='" & NewDjbh & "'"
            End Select

            ' An unmapped type reports False without running a query and without setting the
            ' failure flag.
            If sq = "" Then
                Return False
            End If

            CNmain.RunSql(sq, DR)
            If DR.HasRows Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MessageBox.Show("检测单据编号是否存在失败！" & vbCrLf & ex.Message)
            Djbh_Check_Failed = True
            Return False
        Finally
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the stored current serial for the type and returns False after showing an error
    ''' when the update fails. The value is concatenated as a number, so it takes no quotes in the
    ''' SQL.
    ''' </summary>
    Private Function Update_DJ_Currlsh(ByVal Ywlx As String, ByVal New_DJ_Currlsh As Integer) As Boolean
        Try

            SqlStr = New StringBuilder
            SqlStr.Append("update [单据编号定义] set [当前流水号]=" & New_DJ_Currlsh & "  where [单据类型]='").Append(Replace(Ywlx, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("设置新的流水号出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
End Module
End Namespace
