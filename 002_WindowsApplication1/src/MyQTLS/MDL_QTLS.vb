' Keeps parked sales in two tables: a header row in 挂单总表 and item rows in 挂单明细表, linked by 单据编号.
' JYGQ_save generates that number and writes the header and its items in one transaction.
' JYGQ_read_GdZB lists header rows only. JYGQ_read_simp loads one header plus its items, and can
' delete both afterwards. JYGQ_del_simp deletes both without reading them. Every routine goes
' through the shared CNmain connection, shows a message box on an exception and returns False or 0
' instead of rethrowing.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg

Namespace MyQTLS
Module Mdl_QTLS
    Public Structure _JYGQ_REC
        Public GdDjbh As String
        Public Gdstorename As String
        Public Gdjqbh As String
        Public Khmc As String
        Public Soudjbh As String
        Public Gdbz As String
        Public Qdrq As DateTime
        Public rq As DateTime
        Public hjsl As Decimal
        Public hjje As Decimal
        Public hykh As String
        Public hy_info As String
        Public ck As String
        Public djbz As String
        Public th_flag As Boolean
        Public ywy As String
        Public jyzk As Decimal
        Public gh As String
        Public Add_Row_Field() As _Ret_Input_Val
    End Structure

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal, e.g. a'b becomes
    ''' a''b.
    ''' </summary>
    Private Function Sql_Str(ByVal Val As String) As String
        Return Replace(Val, "'", "''")
    End Function

    ''' <summary>
    ''' Counts header rows, optionally filtered by store and by machine. An empty value, "所有门店" for
    ''' the store or "所有" for the machine skips that filter. hasWhere records whether WHERE was
    ''' already written, so the second condition is joined with AND. Example: StoreName "A" and Jqbh
    ''' "3" give "where 门店名称='A' and 机器编号='3'"; StoreName "" and Jqbh "3" give "where 机器编号='3'".
    ''' </summary>
    Public Function Read_Jygq_RecNum(ByVal StoreName As String, ByVal Jqbh As String) As Long
        Dim strsql As String
        Dim jygq As OleDb.OleDbDataReader = Nothing
        Dim hasWhere As Boolean
        Try

            hasWhere = False

            ' jygq was just set to Nothing, so this close does not run on this path.
            If Not IsNothing(jygq) Then
                jygq.Close()
            End If
            strsql = "select count(*) as recnum from 挂单总表 "

            If StoreName <> "" And StoreName <> "所有门店" Then
                hasWhere = True
                strsql = strsql & " where 门店名称='" & Sql_Str(StoreName) & "'"
            End If

            If (Jqbh <> "" And Jqbh <> "所有") Then
                strsql = strsql & IIf(hasWhere, " and ", " where ") & " 机器编号='" & Sql_Str(Jqbh) & "'"
            End If
            CNmain.RunSql(strsql, jygq)

            ' Both an empty result and an exception return 0, so callers see a failed count as
            ' zero records.
            If Not jygq.HasRows Then
                Return 0
            End If

            jygq.Read()
            Return OC_DbFiledVal_Ret_LongVal(jygq("recnum"))


        Catch ex As Exception
            MessageBox.Show("读取挂单记录失败!" & vbCrLf & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(jygq) Then
                jygq.Close()
            End If
        End Try
    End Function

    Public Function JYGQ_save(ByVal JYGQ As _JYGQ_REC) As Boolean
        Dim strsql, djbh_curr As String
        Try
            strsql = ""
            ' The new number is "GD_" plus the current time in OC_format_DateTime, and the same
            ' value is written to the header and to every item row.
            djbh_curr = "GD_" & Now.ToString(OC_format_DateTime) & ""
            strsql = "insert into 挂单总表 (单据编号,门店名称,机器编号,客户名称,原单号,挂单备注,取单日期,挂单日期,合计数量,合计金额,会员卡号,会员信息,仓库,单据备注,退货,业务员,交易折扣,工号) values ("
            strsql = strsql & "'" & djbh_curr & "','" & Sql_Str(JYGQ.Gdstorename) & "','" & Sql_Str(JYGQ.Gdjqbh) & "','" & Sql_Str(JYGQ.Khmc) & "','" & Sql_Str(JYGQ.Soudjbh) & "','" & Sql_Str(JYGQ.Gdbz) & "','" & JYGQ.Qdrq.ToString(OC_format_DateTime) & "','" & JYGQ.rq.ToString(OC_format_DateTime) & "'"
            ' Quantities, amounts, the return flag and the discount are appended unquoted, in
            ' their default text form.
            strsql = strsql & "," & JYGQ.hjsl & "," & JYGQ.hjje & ",'" & Sql_Str(JYGQ.hykh) & "','" & Sql_Str(JYGQ.hy_info) & "','" & Sql_Str(JYGQ.ck) & "','" & Sql_Str(JYGQ.djbz) & "'," & JYGQ.th_flag & ",'" & Sql_Str(JYGQ.ywy) & "'," & JYGQ.jyzk & ",'" & Sql_Str(JYGQ.gh) & "')"
            ' The transaction opens only after the header SQL is built. If any insert fails,
            ' including the GetUpperBound call when Add_Row_Field is Nothing, the Catch rolls back
            ' so no partial header or items remain.
            CNmain.BeginTransaction()
            CNmain.RunSql(strsql)

            For i As Integer = 0 To JYGQ.Add_Row_Field.GetUpperBound(0)
                strsql = "insert into 挂单明细表 (单据编号,bkid,数量,单价,折扣,活动名称,活动类型) values ("
                strsql = strsql & "'" & djbh_curr & "'," & JYGQ.Add_Row_Field(i).Bkid & "," & JYGQ.Add_Row_Field(i).sl & "," & JYGQ.Add_Row_Field(i).Dj & "," & JYGQ.Add_Row_Field(i).Zk & ",'" & Sql_Str(JYGQ.Add_Row_Field(i).HDname) & "','" & Sql_Str(JYGQ.Add_Row_Field(i).HDtype) & "')"
                CNmain.RunSql(strsql)
            Next
            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("挂单操作失败!" & vbCrLf & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills JYGQ with header rows ordered by 挂单日期, leaving Add_Row_Field empty.
    ''' LOA_Str_QTLS_Allow_JYTC_Computer picks the scope. "所有机器" applies no filter. "同一个门店所有机器"
    ''' filters by StoreName. Any other value filters by StoreName and the current machine
    ''' OC_Curr_jqbh.
    ''' </summary>
    Public Function JYGQ_read_GdZB(ByVal StoreName As String, ByRef JYGQ() As _JYGQ_REC) As Boolean

        Dim rs_jygq As OleDb.OleDbDataReader = Nothing
        Dim recount As Integer
        Dim strsql As String
        Try
            If Not IsNothing(rs_jygq) Then
                rs_jygq.Close()
            End If

            strsql = "select 单据编号,门店名称,机器编号,客户名称,原单号,挂单备注,取单日期,挂单日期,合计数量,合计金额,会员卡号,会员信息,仓库,单据备注,退货,业务员,交易折扣,工号 from 挂单总表 "

            Select Case LOA_Str_QTLS_Allow_JYTC_Computer
                Case "所有机器"
                Case "同一个门店所有机器"
                    strsql = strsql & " where 门店名称='" & Sql_Str(StoreName) & "'"
                Case Else
                    strsql = strsql & " where 机器编号='" & Sql_Str(OC_Curr_jqbh) & "'"
                    strsql = strsql & " and 门店名称='" & Sql_Str(StoreName) & "'"
            End Select

            strsql = strsql & " order by 挂单日期"
            CNmain.RunSql(strsql, rs_jygq)
            ' With no rows it shows a message, returns False and leaves JYGQ as the caller passed
            ' it.
            If Not rs_jygq.HasRows Then
                MessageBox.Show("无挂单记录!")
                Return False
            End If
            ' Starting at -1 puts the first row at index 0. ReDim Preserve grows the array one
            ' slot per row, so it ends with exactly as many elements as rows read.
            recount = -1
            Do While rs_jygq.Read()
                recount = recount + 1
                ReDim Preserve JYGQ(recount)
                JYGQ(recount).GdDjbh = rs_jygq("单据编号")
                JYGQ(recount).Gdstorename = rs_jygq("门店名称")
                JYGQ(recount).Gdjqbh = rs_jygq("机器编号")
                JYGQ(recount).Khmc = rs_jygq("客户名称")
                JYGQ(recount).Soudjbh = rs_jygq("原单号")
                JYGQ(recount).Gdbz = rs_jygq("挂单备注")
                JYGQ(recount).Qdrq = OC_DbFiledVal_Ret_DateVal(rs_jygq("取单日期"))
                JYGQ(recount).rq = OC_DbFiledVal_Ret_DateVal(rs_jygq("挂单日期"))
                JYGQ(recount).hjsl = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("合计数量"))
                JYGQ(recount).hjje = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("合计金额"))
                JYGQ(recount).hykh = rs_jygq("会员卡号")
                JYGQ(recount).hy_info = rs_jygq("会员信息")
                JYGQ(recount).ck = rs_jygq("仓库")
                JYGQ(recount).djbz = rs_jygq("单据备注")
                JYGQ(recount).th_flag = OC_DbFiledVal_Ret_BooleanVal(rs_jygq("退货"))
                JYGQ(recount).ywy = rs_jygq("业务员")
                JYGQ(recount).jyzk = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("交易折扣"))
                JYGQ(recount).gh = OC_DbFiledVal_Ret_StrVal(rs_jygq("工号"))
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("读取挂单操作失败!" & vbCrLf & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rs_jygq) Then
                rs_jygq.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Loads one parked sale by number into JYGQ: the header first, then its items. With del_flag
    ''' set, both tables' rows are deleted after a successful read, so a recalled sale is removed in
    ''' the same call.
    ''' </summary>
    Public Function JYGQ_read_simp(ByVal djbh As String, ByVal del_flag As Boolean, ByRef JYGQ As _JYGQ_REC) As Boolean
        Dim rs_jygq As OleDb.OleDbDataReader = Nothing
        Dim strsql As String
        Dim recount As Integer
        Try
            If Not IsNothing(rs_jygq) Then
                rs_jygq.Close()
            End If

            strsql = "select 单据编号,门店名称,机器编号,客户名称,原单号,挂单备注,取单日期,挂单日期,合计数量,合计金额,会员卡号,会员信息,仓库,单据备注,退货,业务员,交易折扣,工号 from 挂单总表 where 单据编号='" & Sql_Str(djbh) & "'"
            CNmain.RunSql(strsql, rs_jygq)
            If Not rs_jygq.HasRows Then
                MessageBox.Show("不能读取到这笔挂单记录!")
                Return False
            End If
            rs_jygq.Read()
            ' The number is taken from the argument, not from the column.
            JYGQ.GdDjbh = djbh
            JYGQ.Gdstorename = rs_jygq("门店名称")
            JYGQ.Gdjqbh = rs_jygq("机器编号")
            JYGQ.Khmc = rs_jygq("客户名称")
            JYGQ.Soudjbh = rs_jygq("原单号")
            JYGQ.Gdbz = rs_jygq("挂单备注")
            JYGQ.Qdrq = OC_DbFiledVal_Ret_DateVal(rs_jygq("取单日期"))
            JYGQ.rq = OC_DbFiledVal_Ret_DateVal(rs_jygq("挂单日期"))
            JYGQ.hjsl = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("合计数量"))
            JYGQ.hjje = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("合计金额"))
            JYGQ.hykh = rs_jygq("会员卡号")
            JYGQ.hy_info = rs_jygq("会员信息")
            JYGQ.ck = rs_jygq("仓库")
            JYGQ.djbz = rs_jygq("单据备注")
            JYGQ.th_flag = OC_DbFiledVal_Ret_BooleanVal(rs_jygq("退货"))
            JYGQ.ywy = rs_jygq("业务员")
            JYGQ.jyzk = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("交易折扣"))
            JYGQ.gh = OC_DbFiledVal_Ret_StrVal(rs_jygq("工号"))

            ' Resets the item array before the item query, so items from an earlier record in JYGQ
            ' are not kept.
            ReDim JYGQ.Add_Row_Field(0)
            recount = -1

            ' The header reader must be closed before the same variable is reused for the item
            ' query.
            If Not IsNothing(rs_jygq) Then
                rs_jygq.Close()
            End If

            strsql = "select 单据编号,bkid,数量,单价,折扣,活动名称,活动类型 from 挂单明细表 where 单据编号='" & Sql_Str(djbh) & "'"
            CNmain.RunSql(strsql, rs_jygq)
            ' A header without items returns False, but the header fields have already been
            ' written into the ByRef JYGQ.
            If Not rs_jygq.HasRows Then
                MessageBox.Show("不能读取到这笔挂单记录!")
                Return False
            End If
            Do While rs_jygq.Read()
                recount = recount + 1
                ReDim Preserve JYGQ.Add_Row_Field(recount)
                JYGQ.Add_Row_Field(recount).Bkid = rs_jygq("bkid")
                JYGQ.Add_Row_Field(recount).sl = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("数量"))
                JYGQ.Add_Row_Field(recount).Dj = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("单价"))
                JYGQ.Add_Row_Field(recount).Zk = OC_DbFiledVal_Ret_DecimalVal(rs_jygq("折扣"))
                JYGQ.Add_Row_Field(recount).HDname = rs_jygq("活动名称")
                JYGQ.Add_Row_Field(recount).HDtype = rs_jygq("活动类型")
            Loop

            ' The two deletes run as separate statements outside any transaction, header first.
            If del_flag Then
                CNmain.RunSql("delete * from 挂单总表 where 单据编号='" & Sql_Str(djbh) & "'")
                CNmain.RunSql("delete * from 挂单明细表 where 单据编号='" & Sql_Str(djbh) & "'")
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("读取挂单操作失败!" & vbCrLf & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rs_jygq) Then
                rs_jygq.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the header row and then the item rows for one number. On an exception it shows a
    ''' message and returns False.
    ''' </summary>
    Public Function JYGQ_del_simp(ByVal djbh As String) As Boolean
        Try
            CNmain.RunSql("delete * from 挂单总表 where 单据编号='" & Sql_Str(djbh) & "'")
            CNmain.RunSql("delete * from 挂单明细表 where 单据编号='" & Sql_Str(djbh) & "'")
            Return True
        Catch ex As Exception
            MessageBox.Show("删除挂单操作失败!" & vbCrLf & vbCrLf & ex.Message)
            Return False
        End Try

    End Function
End Module
End Namespace
