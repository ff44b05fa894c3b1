' Option Compare Text makes every string comparison in this file ignore case, including the Select
' Case on LOA_Str_cbhs and the checks for "所有". The code reads and writes item rows in [bookinfo],
' warehouse quantities in [book仓库] and movement rows in [库存动态表], all through the shared CNmain
' connection and the shared SqlStr field. Cost-price methods branch on LOA_Str_cbhs, with three
' modes: 移动加权, 进货价 and 最后进货价. Failures show a message box and return False or 0 rather than
' throwing. kcdtb_add and kcdtb_del form a pair, because the second reverses the SpDbs_Chg
' adjustment that the first makes.
Option Compare Text

Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class Class_SP


    ''' <summary>
    ''' Collects the bkid of every [bookinfo] row whose [条形码] equals Txm. The array grows by one
    ''' slot per row, so two matching rows fill bkid(0) and bkid(1) and leave i at 1. It returns
    ''' True only when at least one row matched; otherwise bkid stays Nothing and the result is
    ''' False.
    ''' </summary>
    Public Function is_Exist_Txm(ByVal Txm As String, ByRef bkid() As Long) As Boolean
        Dim i As Int32 = -1
        ' Reset first so that a caller whose barcode has no match gets Nothing rather than the
        ' array it passed in.
        bkid = Nothing
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select bkid from [bookinfo] where [条形码]='" & Replace(Txm, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, dr)
            ' Exit Try jumps to the Finally block and then on to the final Return False.
            If dr.HasRows = False Then
                Exit Try
            End If
            Do While dr.Read
                i += 1
                ReDim Preserve bkid(i)
                bkid(i) = OC_DbFiledVal_Ret_LongVal(dr.Item("bkid"))
            Loop
            Return True
        Catch ex As Exception
            MsgBox("检测条形码是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
        Return False
    End Function


    '更新计算成本价模式时
    Public Function SP_Chg_CBJ_Cbhs() As Boolean
        Try
            ' Rewrites [成本单价] for every row of [bookinfo], since there is no WHERE clause, to
            ' match the newly chosen mode. The 移动加权 branch runs no update, so stored averages are
            ' kept. A mode matching no Case also changes nothing and returns True.
            Select Case LOA_Str_cbhs
                Case Is = "移动加权"
                Case Is = "进货价"
                    SqlStr = "update [bookinfo] set  " & _
                             "[成本单价] = [进货折扣] * [单价]  "
                    CNmain.RunSql(SqlStr.ToString)
                Case Is = "最后进货价"
                    SqlStr = "update [bookinfo] set  " & _
                             "[成本单价] = [最后进货价]  "
                    CNmain.RunSql(SqlStr.ToString)
            End Select
            Return True
        Catch ex As Exception
            MessageBox.Show("更新成本核算方式失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    '更新计算成本价
    Public Function SP_Chg_CBJ(ByVal Bkid As Int64, ByVal New_SL As String, _
                               ByVal New_dj As Decimal, ByVal Chg_Zhjhj_Flag As Boolean) As Boolean
        ' Updates the stored cost of one item after New_SL units arrive at unit cost New_dj. A
        ' weighted average is computed only in 移动加权 mode; the other modes copy columns or New_dj.
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim OldSL As Decimal
        Dim OldCBDJ As Decimal
        Dim New_CBDJ As Decimal
        ' Bkid 0 is a failure and a zero quantity is a successful no-op. New_SL is converted here,
        ' before the Try, so text that cannot become a Double raises to the caller instead of
        ' showing a message box.
        If Bkid = 0 Then
            Return False
        ElseIf CType(New_SL, Double) = 0 Then
            Return True
        End If
        Try
            Select Case LOA_Str_cbhs
                Case Is = "移动加权"
                    '读取原来的数量与成本单价
                    SqlStr = "select [数量],[成本单价] from [bookinfo]  where " & _
                             "bkid=" & Bkid
                    CNmain.RunSql(SqlStr.ToString, dr)
                    If dr.HasRows = False Then
                        Return False
                    End If
                    dr.Read()
                    OldSL = OC_DbFiledVal_Ret_DecimalVal(dr.Item("数量"))
                    OldCBDJ = OC_DbFiledVal_Ret_DecimalVal(dr.Item("成本单价"))
                    ' If the stored cost already equals the incoming cost, the average cannot
                    ' change: (a×c + b×c)/(a+b) = c. The update is therefore skipped.
                    If OldCBDJ = New_dj Then
                        Return True
                    End If
                    ' Worked example for the final branch: OldSL 10 at 2.00 plus New_SL 5 at 3.50
                    ' gives (20 + 17.5) / 15 = 2.50. That branch is reached only with OldSL ≥ 0
                    ' and New_SL > 0, so its divisor is always positive.
                    If OldSL < 0 Then
                        '如果原来的数量<0，说明以前是马上其它原因导致商品数量为负数，这个在数据输入的时候已经作出控制，不允许直接开单销售（扣负数库存）
                        '所以到这里主要出现于盘点的时候，负数的库存可以通过盘点修改成正数
                        If New_dj > 0 Then
                            '如果盘点时，录入了成本单价，则使用新输入的成本单价
                            '当强制修改了数量而没有修改成本价时，调用该函数，传过来的单价为零，则肯定跳过上面的处理
                            New_CBDJ = New_dj
                        Else
                            New_CBDJ = OldCBDJ
                        End If
                    ElseIf New_SL < 0 Then
                        '如果新的数量<0，则不用考虑成本单价
                        New_CBDJ = OldCBDJ
                    Else
                        '以原来的数量乘以成本单价，加新入库的数量乘以新的成本单价，/原来的数量加新入库的数量=计算后的位置成本单价
                        New_CBDJ = CType(((OldSL * OldCBDJ) + (New_SL * New_dj)) / (OldSL + New_SL), Decimal)
                    End If
                    ' No write is made when the result equals the stored cost, as happens in the
                    ' negative-quantity branches that keep OldCBDJ.
                    If New_CBDJ = OldCBDJ Then
                        Return True
                    End If
                    SqlStr = "update [bookinfo] set  " & _
                             "[成本单价] = " & New_CBDJ & _
                             " where bkid=" & Bkid

                    CNmain.RunSql(SqlStr.ToString)
                ' Recomputes from the row's own columns; New_SL and New_dj are not used in this
                ' mode.
                Case Is = "进货价"
                    SqlStr = "update [bookinfo] set  " & _
                             "[成本单价] = [进货折扣] * [单价]" & _
                             " where bkid=" & Bkid

                    CNmain.RunSql(SqlStr.ToString)
                Case Is = "最后进货价"
                    ' In 最后进货价 mode the cost is set to New_dj only when the caller flags a change;
                    ' otherwise the row is left untouched and True is still returned.
                    If Chg_Zhjhj_Flag Then
                        SqlStr = "update [bookinfo] set  " & _
                             "[成本单价] = " & New_dj & _
                             " where bkid=" & Bkid

                        CNmain.RunSql(SqlStr.ToString)
                    End If

            End Select
            Return True
        Catch ex As Exception
            MsgBox("商品成本价变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' Sets [退货日期] for one item. Text that parses as a date is rewritten in OC_format_Date, while
    ''' text that does not parse is stored as an empty string. An empty New_Thrq is also written as
    ''' empty, so both cases clear the column.
    ''' </summary>
    Public Function SP_Chg_Thrq(ByVal Bkid As Int64, ByVal New_Thrq As String) As Boolean
        If Bkid = 0 Then
            Return False
        End If
        Dim bd As Date
        Try
            If New_Thrq <> "" Then
                If IsDate(New_Thrq) Then
                    bd = CType(New_Thrq, Date)
                    New_Thrq = bd.ToString(OC_format_Date)
                Else
                    New_Thrq = ""
                End If
            End If
            SqlStr = "update [bookinfo] set  " & _
                     "[退货日期] = '" & New_Thrq & _
                     "' where bkid=" & Bkid

            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("商品退货日期变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    '更新商品最后进货时间及进货价格
    Public Function SP_Chg_ZhjhSjAndDj(ByVal Bkid As Int64, ByVal jhrq As String, ByVal jhdj As Decimal, ByVal jhzk As Decimal) As Boolean
        If Bkid = 0 Then
            Return False
        End If
        Try

            ' Builds a single UPDATE. jhrq is stored as given, with quotes escaped but not
            ' reformatted. [进货折扣] is included only when LOA_Int_JHD_Save_Update_SPJHZK is 1;
            ' otherwise the stored discount keeps its value.
            SqlStr = "update [bookinfo] set  "
            SqlStr = SqlStr & "[最后进货时间] = '" & Replace(jhrq, "'", "''") & "'"
            SqlStr = SqlStr & ",[最后进货价] = " & jhdj
            If LOA_Int_JHD_Save_Update_SPJHZK = 1 Then
                SqlStr = SqlStr & ",[进货折扣] = " & jhzk
            End If
            SqlStr = SqlStr & " where bkid=" & Bkid

            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("商品最后进货日期变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    '更新商品累计进货数量
    Public Function SP_Chg_TotalJhSL(ByVal Bkid As Int64, ByVal SL As Decimal) As Boolean
        If Bkid = 0 Then
            Return False
        End If
        Try
            SqlStr = "update [bookinfo] set  "
            ' The addition happens inside SQL relative to the stored value, so a negative SL
            ' lowers the total.
            SqlStr = SqlStr & "[总进货数量] = [总进货数量] + " & SL
            SqlStr = SqlStr & " where bkid=" & Bkid

            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("商品总进货数量变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    '更新商品最后销售时间(已合并在updatabkczsl SQL语句内）
    Public Function SP_Chg_ZhsaleSj_合并在SPKC_Add里了_不单独操作了_20191009(ByVal Bkid As Int64, ByVal salerq As String) As Boolean
        If Bkid = 0 Then
            Return False
        End If
        Try
            ' Stores salerq as given, with only its quotes escaped.
            SqlStr = "update [bookinfo] set  "
            SqlStr = SqlStr & "[最后销售时间] = '" & Replace(salerq, "'", "''") & "'"
            SqlStr = SqlStr & " where bkid=" & Bkid

            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("商品最后销售日期变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    '更新商品累计销售数量(已合并在updatabkczsl SQL语句内，但是要注意，没有更改代码中的退货相关语句，要到这个函数里面增加退货的逻辑）
    Public Function SP_Chg_TotalSaleSL_合并在SPKC_Add里了_不单独操作了_20191009(ByVal Bkid As Int64, ByVal SL As Decimal) As Boolean
        If Bkid = 0 Then
            Return False
        End If
        Try
            SqlStr = "update [bookinfo] set  "
            ' Adds SL to the stored [总销售数量] in SQL; a negative SL reduces it.
            SqlStr = SqlStr & "[总销售数量] = [总销售数量] + " & SL
            SqlStr = SqlStr & " where bkid=" & Bkid

            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("商品总销售数量变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    '获取商品(指定仓库)的库存数量,注意，ck只能是一个仓库，目前不可以是用逗号分割的多个仓库名
    Public Function Get_SP_KCSL(ByVal Bkid As Int64, ByVal Ck As String) As Decimal
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            ' Sums [数量] over the item's rows in [book仓库]. An empty Ck, "所有" or "所有仓库" means all
            ' warehouses; any other value is matched as exactly one warehouse name.
            SqlStr = "select sum(数量) as [hjsl] from [book仓库] where bkid=" & Bkid
            If Not (Ck = "" Or Ck = "所有" Or Ck = "所有仓库") Then
                SqlStr = SqlStr & " and [" & "仓库" & "]='" & Replace(Ck, "'", "''") & "'"
            End If
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return 0
            End If
            dr.Read()
            ' SUM with no GROUP BY returns one row even when nothing matches, with a Null total.
            ' That Null fails IsNumeric, so an item with no warehouse rows yields 0.
            If IsNumeric(dr("hjsl")) Then
                Return CType(dr("hjsl"), Decimal)
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("读取库存数量失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function
    '获取商品(指定仓库)的库存数量,注意，ck可以是一个仓库，可以是用逗号分割的多个仓库名
    Public Function Get_SP_KCSL_Mult_CkName(ByVal Bkid As Int64, ByVal Ck As String) As Decimal
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select sum(数量) as [hjsl] from [book仓库] where bkid=" & Bkid
            If Not (Ck = "" Or Ck = "所有" Or Ck = "所有仓库") Then
                ' Ck is split into names by Build_CkName_InList, so "A,B" becomes [仓库] in
                ' ('A','B'). The all-warehouse keywords are checked on the whole string before
                ' splitting.
                SqlStr = SqlStr & " and [" & "仓库" & "] in (" & Build_CkName_InList(Ck) & ")"
            End If
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return 0
            End If
            dr.Read()
            If IsNumeric(dr("hjsl")) Then
                Return CType(dr("hjsl"), Decimal)
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("读取库存数量失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    '把逗号分割的仓库名(可带引号)整理成IN子句中的字符串列表
    Private Function Build_CkName_InList(ByVal Ck As String) As String
        ' Splits Ck on commas that lie outside quotes, trims each piece, and returns them as SQL
        ' literals. inQuote holds the quote character that opened the current quoted run, with
        ' NullChar meaning outside quotes. Example: A, "B,C" ,'D''E' yields 'A','B,C','D''E'.
        Dim names As New System.Collections.Generic.List(Of String)
        Dim cur As New System.Text.StringBuilder
        Dim inQuote As Char = ControlChars.NullChar
        Dim i As Int32 = 0
        Do While i < Ck.Length
            Dim c As Char = Ck.Chars(i)
            If inQuote <> ControlChars.NullChar Then
                If c = inQuote Then
                    ' Inside a quoted run, a doubled quote character stands for one literal quote,
                    ' and the second one is consumed here.
                    If i + 1 < Ck.Length AndAlso Ck.Chars(i + 1) = inQuote Then
                        cur.Append(c)
                        i += 1
                    Else
                        inQuote = ControlChars.NullChar
                    End If
                Else
                    cur.Append(c)
                End If
            ElseIf c = "'"c OrElse c = """"c Then
                inQuote = c
            ElseIf c = ","c Then
                ' A comma outside quotes ends a name, and setting Length to 0 empties the builder
                ' for the next one.
                names.Add(cur.ToString.Trim)
                cur.Length = 0
            Else
                cur.Append(c)
            End If
            i += 1
        Loop
        ' The last piece is added even when empty, so an empty Ck or a trailing comma produces a
        ' '' entry.
        names.Add(cur.ToString.Trim)
        Dim sb As New System.Text.StringBuilder
        For Each n As String In names
            If sb.Length > 0 Then sb.Append(",")
            ' Quotes inside a name are doubled again here so each name forms a valid SQL literal.
            sb.Append("'").Append(Replace(n, "'", "''")).Append("'")
        Next
        Return sb.ToString
    End Function

    '更改商品库存数量,该函数已经可以调用盘点函数来调整库存数量,但是要服历史遗留的使用原来增加库存表的函数来调正商品的
    '数量，所以只要代码中调用该函数，就自动调取盘点函数更改库存
    Public Function SP_KCSL_Chg(ByVal Bkid As Int64, ByVal CK As String, ByVal NewSL As Decimal) As Boolean
        ' Sets a quantity by driving the stock-count form rather than writing tables directly. The
        ' form is created, put into the "新增" state and shown minimized, and Cread_New_dj_ToChgSL
        ' then makes the count document. An empty return from that call means failure, and the
        ' form is disposed on each exit path.
        Dim frmKcpd_tmp As frmkcpd = Nothing
        Try
            frmKcpd_tmp = New frmkcpd(True)
            If frmKcpd_tmp.Set_Window_Work_State("新增", True) = False Then
                frmKcpd_tmp.Dispose()
                Return False
            End If
            frmKcpd_tmp.WindowState = FormWindowState.Minimized
            frmKcpd_tmp.Show()
            If frmKcpd_tmp.Cread_New_dj_ToChgSL(CK, Bkid, NewSL) = "" Then
                frmKcpd_tmp.Dispose()
                Return False
            End If
            frmKcpd_tmp.Dispose()
            Return True
        Catch ex As Exception
            If frmKcpd_tmp IsNot Nothing Then frmKcpd_tmp.Dispose()
            MessageBox.Show("使用盘点方式更改数量失败SP_KCSL_Chg！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    '获取商品成本单价
    Public Function Get_Sp_CBDj(ByVal Bkid As Int64) As Decimal
        ' Reads cost using the same three modes that SP_Chg_CBJ_Cbhs writes. In 进货价 mode the
        ' product is computed here from two separate queries instead of the stored [成本单价]. An
        ' unknown mode returns 0.
        Select Case LOA_Str_cbhs
            Case Is = "移动加权"
                Return Get_Sp_zk(Bkid, "成本单价")
            Case Is = "进货价"
                Return Get_Sp_zk(Bkid, "进货折扣") * Get_Sp_zk(Bkid, "单价")
            Case Is = "最后进货价"
                Return Get_Sp_zk(Bkid, "最后进货价")
        End Select
        Return 0
    End Function
    '获取商品的折扣、成本单价等等，数据库中的原始值，未处理的折扣值（万分之），如(进货折扣字段存储的为万分之)
    Public Function Get_Sp_zk(ByVal Bkid As Int64, ByVal spdj_type As String) As Decimal
        ' spdj_type is used both as the selected column and as the reader key, so it must name an
        ' existing [bookinfo] column. A missing item returns 0, which callers cannot tell apart
        ' from a stored zero.
        Dim rtn(0) As String
        Dim i As Int32 = 0
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select [" & spdj_type & "] " & _
                " from [bookinfo] " & _
                "where bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return 0
            End If
            dr.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(dr.Item(spdj_type))
        Catch ex As Exception
            MsgBox("读取" & spdj_type & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

    '获取商品单价
    Public Function Get_Sp_Dj(ByVal Bkid As Int64) As Decimal
        ' Gives the same result as Get_Sp_zk(Bkid, "单价"), including 0 for a missing item.
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select [单价] " & _
                " from [bookinfo] " & _
                "where bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                Return 0
            End If
            dr.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(dr.Item("单价"))
        Catch ex As Exception
            MsgBox("读取单价出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function
    '更新商品的供应商
    Public Function Sp_Update_Gys(ByVal bkid As Long, ByVal gysmc As String) As Boolean
        Try
            ' Writes the supplier name into [其它属性2]. The error message shown here does not include
            ' the exception text.
            CNmain.RunSql("update bookinfo set 其它属性2='" & Replace(gysmc, "'", "''") & "' where bkid= " & bkid)
            Return True
        Catch ex As Exception
            MessageBox.Show("更新商品的供应商失败!")
            Return False
        End Try
    End Function
    '往库存动态表中增加一条记录
    Public Function kcdtb_add(ByVal NewAdd_kcdtb As _Kcdtb) As Boolean
        ' Inserts one movement row built from the _Kcdtb fields. Text fields have their quotes
        ' escaped, the date is formatted with OC_format_DateTime, and numbers are concatenated
        ' directly.
        Try
            Try
                '按销售开单来的要扣数量
                SqlStr = "insert into [库存动态表] (单据编号,单位编号,单位名称,日期,业务,仓库,bkid,数量,单价,折扣,折后单价,金额,成本单价,成本金额,工号,门店名称,机器编号,业务员,提成金额)  " & _
                                        " values ('" & Replace(NewAdd_kcdtb.djbh, "'", "''") & _
                                        "','" & Replace(NewAdd_kcdtb.dwbh, "'", "''") & _
                                        "','" & Replace(NewAdd_kcdtb.dwmc, "'", "''") & _
                                        "','" & NewAdd_kcdtb.rq.ToString(OC_format_DateTime) & _
                                        "','" & Replace(NewAdd_kcdtb.ywlx, "'", "''") & _
                                        "','" & Replace(NewAdd_kcdtb.ck, "'", "''") & _
                                        "'," & NewAdd_kcdtb.Bkid & _
                                        "," & NewAdd_kcdtb.sl & _
                                        "," & NewAdd_kcdtb.Dj & _
                                        "," & NewAdd_kcdtb.Zk & _
                                        "," & NewAdd_kcdtb.Zhdj & _
                                        "," & NewAdd_kcdtb.je & _
                                        "," & NewAdd_kcdtb.cbdj & _
                                        "," & NewAdd_kcdtb.cbje & _
                                        ",'" & Replace(NewAdd_kcdtb.gh, "'", "''") & _
                                        "','" & Replace(NewAdd_kcdtb.StoreName, "'", "''") & _
                                        "','" & Replace(NewAdd_kcdtb.Jqbh, "'", "''") & _
                                        "','" & Replace(NewAdd_kcdtb.Ywy, "'", "''") & _
                                        "'," & NewAdd_kcdtb.Tcje & _
                                        ")"
                CNmain.RunSql(SqlStr.ToString)

                ' For the Db_zsd business type the item is also adjusted through SpDbs_Chg with
                ' the negated quantity. A False from that call is returned after the row has
                ' already been inserted.
                Select Case NewAdd_kcdtb.ywlx
                    Case Is = Mdl_全局变量.YwDj_Type.Db_zsd
                        '如果是出库开单，库存很有可能成了负数，则板块被盘查，或者中间插入的单据已经制定BKID，
                        '商品出库也会把板块强制出库,SpDbs_Chg表示用户只是强制出库的商品,原来动态里面已经减过库存
                        If Not SpDbs_Chg(NewAdd_kcdtb.Bkid, NewAdd_kcdtb.dwbh, NewAdd_kcdtb.sl * -1) Then Return False
                End Select

                Return True
            Catch ex As Exception
                MsgBox("增加库存动态表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Deletes every movement row with this document number and business type. For Db_zsd the rows
    ''' are read first and SpDbs_Chg is called with each stored quantity un-negated, which reverses
    ''' what kcdtb_add applied; this must come before the DELETE, which removes those rows.
    ''' </summary>
    Public Function kcdtb_del(ByVal djbh As String, ByVal ywlx As String) As Boolean
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            Select Case ywlx
                Case Is = Mdl_全局变量.YwDj_Type.Db_zsd
                    '如果是取消出库单，则撤消用户强制出库的商品
                    CNmain.RunSql("select bkid,单位编号,数量 from 库存动态表 where [单据编号]='" & _
                    Replace(djbh, "'", "''") & "' and [业务]='" & Replace(ywlx, "'", "''") & "'", dr)
                    Do While dr.Read
                        ' An early Return False still passes through Finally, so the reader is
                        ' closed and the rows stay undeleted.
                        If Not SpDbs_Chg(CType(dr.Item("bkid"), Int64), CType(dr.Item("单位编号"), String), CType(dr.Item("数量"), Decimal)) Then Return False
                    Loop
            End Select
            SqlStr = "delete * from [库存动态表] where [单据编号]='" & _
                                       Replace(djbh, "'", "''") & "' and [业务]='" & Replace(ywlx, "'", "''") & "'"

            CNmain.RunSql(SqlStr.ToString)
            Return True
        Catch ex As Exception
            MsgBox("删除库存动态表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Function

End Class
