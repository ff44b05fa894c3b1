' Builds SQL for product lookups on [bookinfo] and copies query results into DataRows for document
' grids. Get_Select_fields supplies the shared column list, and filed_SP_Get_SQLSTR extends it
' with a current-warehouse stock column. filed_SP_DR_ADD reads a reader row from such a query,
' using ret_sqlrd_fileds to fall back to other column names when an alias is absent.
' OC_Get_find_sqlstr turns search text into a WHERE fragment driven by module-level search flags.
' Get_bkid_simp_From_Txm and Select_Simp_sp run lookups, returning the bkid for a single match or
' opening frmDoc_Find so the user can pick among several. Option Compare Text makes every string
' "=" here case-insensitive, including reader column names and mode strings such as "like".
Option Compare Text

Imports System.Data.OleDb
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.OffLineSale
Module Mdl_业务单据表格
    ''' <summary>
    ''' Working buffer shared by Get_Select_fields and filed_SP_Get_SQLSTR; each of them begins by
    ''' assigning a fresh builder to it, so its contents only matter within one call.
    ''' </summary>
    Dim SqlStr As New StringBuilder
    ''' <summary>
    ''' Returns only the select list with no FROM, so callers must append a FROM over [bookinfo].
    ''' The aliases 总库存数, 微商城分类 and 供应商 are the names filed_SP_DR_ADD looks for first.
    ''' </summary>
    Public Function Get_Select_fields() As String
        SqlStr = New StringBuilder
        SqlStr.Append("select [bookinfo].bkid,[bookinfo].条形码,品名,类别,单位,[bookinfo].[数量] as [总库存数],单价,进货折扣,批发折扣1,批发折扣2,零售折扣,最低零售折扣,最低批发折扣,会员折扣,提成点数")
        SqlStr.Append(",书号, [出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,  [库存下限],[最后进货价], [成本单价]")
        SqlStr.Append(",[建档时间],[最后变更时间],[最后进货时间]")
        SqlStr.Append(",[套装书],[期刊],[库存提醒],[积分商品],[商品简介],[图片路径],[停用],退货日期,总销售数量,最后销售时间")
        Return SqlStr.ToString()
    End Function

    ''' <summary>
    ''' Builds the full query for one bkid. With a real warehouse name, 当前仓库库存 is that warehouse's
    ''' 数量 from book仓库, or null when no stock row exists. With "" or 所有仓库, it repeats the total 数量.
    ''' Example: bkid 42 and warehouse A'B give a subquery ending "where bkid=42 and 仓库='A''B'".
    ''' </summary>
    Public Function filed_SP_Get_SQLSTR(ByVal bkid As Long, Optional ByVal Ck_Kcsl_CkName As String = "", Optional ByVal OrderName As String = "") As String
        SqlStr = New StringBuilder
        SqlStr.Append(Get_Select_fields())

        If Ck_Kcsl_CkName <> "" And Ck_Kcsl_CkName <> "所有仓库" Then
            ' Doubling single quotes keeps a warehouse name containing an apostrophe inside one
            ' SQL literal.
            Dim ckdb As String = "select bkid,数量,仓库 from book仓库  where bkid=" & bkid & " and 仓库='" & Replace(Ck_Kcsl_CkName, "'", "''") & "'"

            SqlStr.Append(",ck.数量 as [当前仓库库存]")

            ' A left join keeps the bookinfo row even when the product has no stock record in that
            ' warehouse.
            SqlStr.Append(" from [bookinfo] left join (" & ckdb & ") as ck on bookinfo.bkid=ck.bkid ")

            SqlStr.Append(" where ")
            SqlStr.Append("  [bookinfo].bkid=" & bkid)
        Else
            SqlStr.Append(",[bookinfo].[数量] as [当前仓库库存] ")

            SqlStr.Append(" from [bookinfo]  where  ")
            SqlStr.Append("  [bookinfo].bkid=" & bkid)
        End If

        ' OrderName is inserted unquoted after "[bookinfo].", so it must be a bare bookinfo column
        ' name.
        If OrderName <> "" Then
            SqlStr.Append(" order by ").Append("[bookinfo]." & OrderName)
        End If

        Return SqlStr.ToString
    End Function

    ''' <summary>
    ''' ORs together conditions on 书号, 条形码, 品名 and 拼音编号. Each one is included only when its
    ''' LOC_Int_find_* flag is non-zero. It uses LIKE '%text%' when the matching _mode flag is
    ''' non-zero and exact equality otherwise. Empty text, or all flags off, gives "". Example,
    ''' spacing aside: text abc with barcode exact and name like gives "( ([bookinfo].[条形码] = 'abc')
    ''' or [bookinfo].[品名] like '%abc%' ) and 停用 = false and 删除 = false".
    ''' </summary>
    Public Function OC_Get_find_sqlstr(ByVal Find_sqlstr As String) As String
        If Find_sqlstr = "" Then Return ""
        ' Quotes are doubled after OC_Str_Rules, so any quote left or produced by those rules is
        ' still escaped.
        Find_sqlstr = OC_Str_Rules(Find_sqlstr)
        Find_sqlstr = Replace(Find_sqlstr, "'", "''")

        Dim LOC_SQLSTR_find As New StringBuilder
        LOC_SQLSTR_find.Append("")

        If LOC_Int_find_sh <> 0 Then
            ' " or " is added only after an earlier condition, so the fragment never starts with
            ' an operator.
            If LOC_SQLSTR_find.ToString <> "" Then LOC_SQLSTR_find.Append(" or ")

            If LOC_Int_find_sh_mode <> 0 Then
                LOC_SQLSTR_find.Append("[bookinfo].[书号] like '%" & Find_sqlstr & "%'")
            Else
                LOC_SQLSTR_find.Append("[bookinfo].[书号] " & " = " & "  '" & Find_sqlstr & "'")
            End If
        End If

        If LOC_Int_find_txm <> 0 Then
            If LOC_SQLSTR_find.ToString <> "" Then LOC_SQLSTR_find.Append(" or ")

            If LOC_Int_find_txm_mode <> 0 Then
                LOC_SQLSTR_find.Append("[bookinfo].[条形码] like '%" & Find_sqlstr & "%'")
            Else
                LOC_SQLSTR_find.Append("(" & "[bookinfo].[条形码] " & " = " & "  '" & Find_sqlstr & "'" & ")")
            End If
        End If

        If LOC_Int_find_name <> 0 Then
            If LOC_SQLSTR_find.ToString <> "" Then LOC_SQLSTR_find.Append(" or ")

            If LOC_Int_find_name_mode <> 0 Then
                Dim LOC_STR_Find As String = Find_sqlstr
                ' With the space-as-wildcard setting, runs of spaces shrink and each remaining
                ' space becomes %. Each pass roughly halves a run, so three passes take 8 spaces
                ' to 4, then 2, then 1. "red  apple" becomes like '%red%apple%', matching both
                ' words in that order.
                If LOC_Int_spmc_space_as_like = 1 Then
                    LOC_STR_Find = LOC_STR_Find.Replace("  ", " ")
                    LOC_STR_Find = LOC_STR_Find.Replace("  ", " ")
                    LOC_STR_Find = LOC_STR_Find.Replace("  ", " ")
                    LOC_STR_Find = LOC_STR_Find.Replace(" ", "%")
                End If
                LOC_SQLSTR_find.Append("[bookinfo].[品名] like '%" & LOC_STR_Find & "%'")
            Else
                LOC_SQLSTR_find.Append("[bookinfo].[品名] " & " = " & "  '" & Find_sqlstr & "'")
            End If
        End If

        If LOC_Int_find_py <> 0 Then
            If LOC_SQLSTR_find.ToString <> "" Then LOC_SQLSTR_find.Append(" or ")

            If LOC_Int_find_py_mode <> 0 Then
                LOC_SQLSTR_find.Append("[bookinfo].[拼音编号] like '%" & Find_sqlstr & "%'")
            Else
                LOC_SQLSTR_find.Append("[bookinfo].[拼音编号] " & " = " & "  '" & Find_sqlstr & "'")
            End If
        End If

        If LOC_SQLSTR_find.ToString = "" Then
            Return ""
        Else
            ' Disabled and deleted products are excluded no matter which fields matched.
            Return "( " & LOC_SQLSTR_find.ToString & " ) and 停用 = false and 删除 = false"
        End If
    End Function

    ''' <summary>
    ''' Scans the reader's column names and returns find_name if present, otherwise
    ''' no_find_new_name1 if present. Failing both, it returns no_find_new_name2 without checking
    ''' it. Example: a reader with 数量 but no 总库存数, asked for (总库存数, 数量, 当前仓库库存), returns 数量.
    ''' </summary>
    Private Function ret_sqlrd_fileds(ByVal sqlrd As OleDbDataReader, ByVal find_name As String, ByVal no_find_new_name1 As String, ByVal no_find_new_name2 As String) As String
        Dim find_oldname_flag As Boolean = False
        Dim find_newname_flag As Boolean = False
        Dim i As Integer
        For i = 0 To sqlrd.FieldCount - 1
            If sqlrd.GetName(i) = find_name Then
                find_oldname_flag = True
                Return find_name
            Else
                If sqlrd.GetName(i) = no_find_new_name1 Then
                    find_newname_flag = True
                End If
            End If
        Next

        If find_newname_flag Then
            Return no_find_new_name1
        Else
            Return no_find_new_name2
        End If
    End Function

    ''' <summary>
    ''' Copies the reader's current row into DR, so Read must already have returned True and DR's
    ''' table must have every target column. The OC_DbFiledVal_Ret_* helpers convert each raw value
    ''' to string, decimal or boolean. row_xh becomes the display sequence number.
    ''' </summary>
    Public Sub filed_SP_DR_ADD(ByRef DR As DataRow,
                               ByRef SQLrd As OleDbDataReader,
                               ByVal row_xh As Integer,
                               ByVal CK As String,
                               Optional ByVal disp_kwinfo_flag As Boolean = False,
                               Optional ByVal disp_fdjg_flag As Boolean = True)
        DR("序号") = row_xh

        DR("bkid") = OC_DbFiledVal_Ret_StrVal(SQLrd("bkid"))
        DR("条形码") = OC_DbFiledVal_Ret_StrVal(SQLrd("条形码"))
        DR("品名") = OC_DbFiledVal_Ret_StrVal(SQLrd("品名"))
        DR("类别") = OC_DbFiledVal_Ret_StrVal(SQLrd("类别"))
        DR("单位") = OC_DbFiledVal_Ret_StrVal(SQLrd("单位"))
        DR("单价") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("单价"))
        DR("出版社") = OC_DbFiledVal_Ret_StrVal(SQLrd("出版社"))
        DR("版次") = OC_DbFiledVal_Ret_StrVal(SQLrd("版次"))
        DR("著作") = OC_DbFiledVal_Ret_StrVal(SQLrd("著作"))
        DR("译者") = OC_DbFiledVal_Ret_StrVal(SQLrd("译者"))
        DR("进货折扣") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("进货折扣"))
        ' The storage location lookup runs only on request and always for the current store;
        ' otherwise 库位 is blank.
        If disp_kwinfo_flag Then
            DR("库位") = class_kw.SP_get_kwmc_str(OC_DbFiledVal_Ret_StrVal(SQLrd("bkid")), OC_Curr_StoreName)
        Else
            DR("库位") = ""
        End If
        ' With store-specific pricing on (LOA_Int_FDJG_Use = 1) and allowed by the caller, price,
        ' retail discount and member discount come from Class_SP through ByRef outputs for the
        ' current store. Otherwise the bookinfo values are used.
        If LOA_Int_FDJG_Use = 1 And disp_fdjg_flag Then
            Dim r_danjia As Decimal = 0
            Dim r_lsdiscount As Decimal = 0
            Dim r_hydiscount As Decimal = 0

            Dim tmp_class_sp As New Class_SP
            tmp_class_sp.SP_Read_DjAndLszk(SQLrd("bkid"), OC_Curr_StoreName, r_danjia, r_lsdiscount, r_hydiscount)

            DR("单价") = r_danjia
            DR("零售折扣") = r_lsdiscount
            DR("会员折扣") = r_hydiscount
        Else
            DR("单价") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("单价"))
            DR("零售折扣") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("零售折扣"))
            DR("会员折扣") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("会员折扣"))
        End If
        DR("批发折扣1") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("批发折扣1"))
        DR("批发折扣2") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("批发折扣2"))


        DR("最低零售折扣") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("最低零售折扣"))
        DR("最低批发折扣") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("最低批发折扣"))
        DR("书号") = OC_DbFiledVal_Ret_StrVal(SQLrd("书号"))
        DR("开本") = OC_DbFiledVal_Ret_StrVal(SQLrd("开本"))
        DR("装帧") = OC_DbFiledVal_Ret_StrVal(SQLrd("装帧"))
        DR("读者对象") = OC_DbFiledVal_Ret_StrVal(SQLrd("读者对象"))
        DR("页数") = OC_DbFiledVal_Ret_StrVal(SQLrd("页数"))
        ' Fallback chains let readers built without Get_Select_fields' aliases still fill these
        ' columns. 微商城分类 tries the alias, then raw 其它属性1, then 类别.
        DR("微商城分类") = OC_DbFiledVal_Ret_StrVal(SQLrd(ret_sqlrd_fileds(SQLrd, "微商城分类", "其它属性1", "类别")))
        DR("供应商") = OC_DbFiledVal_Ret_StrVal(SQLrd(ret_sqlrd_fileds(SQLrd, "供应商", "其它属性2", "")))
        ' Total stock tries the alias, then raw 数量, then the per-warehouse column.
        DR("总库存数") = OC_DbFiledVal_Ret_DecimalVal(SQLrd(ret_sqlrd_fileds(SQLrd, "总库存数", "数量", "当前仓库库存")))

        DR("库存下限") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("库存下限"))
        DR("提成点数") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("提成点数"))
        DR("最后进货价") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("最后进货价"))
        DR("成本单价") = OC_DbFiledVal_Ret_DecimalVal(SQLrd("成本单价"))
        DR("最后变更时间") = OC_DbFiledVal_Ret_StrVal(SQLrd("最后变更时间"))
        DR("最后进货时间") = OC_DbFiledVal_Ret_StrVal(SQLrd("最后进货时间"))
        DR("商品简介") = OC_DbFiledVal_Ret_StrVal(SQLrd("商品简介"))
        DR("图片路径") = OC_DbFiledVal_Ret_StrVal(SQLrd("图片路径"))

        DR("套装书") = OC_DbFiledVal_Ret_BooleanVal(SQLrd("套装书"))
        DR("期刊") = OC_DbFiledVal_Ret_BooleanVal(SQLrd("期刊"))
        DR("库存提醒") = OC_DbFiledVal_Ret_BooleanVal(SQLrd("库存提醒"))
        DR("积分商品") = OC_DbFiledVal_Ret_BooleanVal(SQLrd("积分商品"))
        ' Falls back to 总库存数 and then 数量, so a query without a warehouse join shows total stock
        ' here.
        DR("当前仓库库存") = OC_DbFiledVal_Ret_DecimalVal(SQLrd(ret_sqlrd_fileds(SQLrd, "当前仓库库存", "总库存数", "数量")))
        ' Copied without a conversion helper, so the raw reader value, including DBNull, is
        ' stored.
        DR("建档时间") = SQLrd("建档时间")
    End Sub


    ''' <summary>
    ''' Looks up a product by barcode or 书号, by substring when Compare_mode is "like" and exactly
    ''' otherwise. It returns a bkid, or 0 on no match, cancel or any exception. The Finally block
    ''' closes the reader on every exit path.
    ''' </summary>
    Public Function Get_bkid_simp_From_Txm(ByVal txm As String, ByVal Compare_mode As String, ByVal Allow_From_Splib_Down_Flag As Boolean) As Long
        Dim sqlrd As OleDbDataReader = Nothing
        Dim SqlStr As String = ""
        Try
            SqlStr = "select [bkid]   from [bookinfo] where "
            If Compare_mode = "like" Then
                SqlStr &= " [条形码] like '%" & Replace(txm, "'", "''") & "%' or 书号 like '%" & Replace(txm, "'", "''") & "%'"
            Else
                SqlStr &= " [条形码]='" & Replace(txm, "'", "''") & "' or 书号='" & Replace(txm, "'", "''") & "'"
            End If

            If Not IsNothing(sqlrd) Then sqlrd.Close()
            CNmain.RunSql(SqlStr.ToString, sqlrd)
            ' With no rows and downloading allowed, the bkid comes from Class_SP.Check_Lib_Add;
            ' without it the result is 0.
            If Not sqlrd.HasRows Then
                '未查找到，尝试从splib中连接
                If Allow_From_Splib_Down_Flag Then
                    Dim tmp_class_splib As New Class_SP
                    Dim retbkid As Long = tmp_class_splib.Check_Lib_Add(txm, False, False)
                    Return retbkid
                Else
                    Return 0
                End If
            End If

            Dim iRec As Integer = 0
            Dim retbkid_simp As Long = 0
            Do While sqlrd.Read
                iRec += 1
                ' Only the last row's bkid is kept; the count decides whether it can be returned
                ' directly.
                retbkid_simp = OC_DbFiledVal_Ret_StrVal(sqlrd("bkid"))
            Loop

            ' Only a single exact match with downloading off skips the dialog; like-mode or
            ' download-enabled lookups always show the picker.
            If iRec = 1 And Compare_mode = "=" And Not Allow_From_Splib_Down_Flag Then
                '简单模式，查询到一个记录符合，则返回
                Return retbkid_simp
            End If

            '查询到多个符合条件的记录，弹出小窗口
            Dim dlg As New frmDoc_Find
            If dlg Is Nothing OrElse dlg.IsDisposed Then
                Return 0
            End If
            dlg.Set_Window_Work_State("单选")
            If Compare_mode = "like" Then
                ' The dialog takes just the condition, so the WHERE text is rebuilt without the
                ' select.
                SqlStr = " [条形码] like '%" & Replace(txm, "'", "''") & "%' or 书号 like '%" & Replace(txm, "'", "''") & "%'"
            Else
                SqlStr = " [条形码]='" & Replace(txm, "'", "''") & "' or 书号='" & Replace(txm, "'", "''") & "'"
            End If
            dlg.Set_Window_Findsql(SqlStr.ToString, True)
            dlg.WindowState = FormWindowState.Normal
            dlg.Allow_From_Splib_Down = Allow_From_Splib_Down_Flag
            If dlg.ShowDialog = DialogResult.OK Then
                ' Takes the first selected bkid, and the dialog is disposed before returning on
                ' both paths.
                Dim sel_bkid As Long = dlg.Select_SP_2(0)
                dlg.Dispose()
                Return sel_bkid
            End If
            dlg.Dispose()
            Return 0
        Catch ex As Exception
            Return 0
        Finally
            If Not IsNothing(sqlrd) Then
                sqlrd.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns bkids as an array. Nothing means empty input, no match or a declined warning. A
    ''' one-element {0} means the picker was cancelled. Otherwise the result is the single match or
    ''' the user's selection. An exact barcode pass can run first, then a general search.
    ''' </summary>
    Public Function Select_Simp_sp(ByVal Select_Mode As String, ByVal FindStr As String, ByVal CK As String, ByVal YW As String, ByVal NoDisp_ZeroKC_Sp_Flag As Boolean, ByVal Compare_mode As String) As Long()
        If FindStr = "" Then Return Nothing
        '断网销售中，如果不查询0库存，则不判断商品是否有库存
        If Cur_OffLine_State_Flag And LOC_Int_Offline_Down_info_kcsl = 0 Then
            NoDisp_ZeroKC_Sp_Flag = False
        End If

        Dim sqlrd As OleDbDataReader = Nothing
        Dim curSQlstr As New StringBuilder
        Dim CurEnumDataRowCount As Integer = 0
        Dim ret_bkid() As Long = Nothing
        ' The barcode-first pass needs the setting on and at least 6 characters; "12345" goes
        ' straight to the general search.
        If Loc_Int_First_Find_TXM_samp = 1 And FindStr.Length >= 6 Then
            '优先以条码进行检索，并且只检索停用为false的商品
            curSQlstr = New StringBuilder
            curSQlstr.Append("select [bkid] from [bookinfo] where " & "[条形码]='" & Replace(FindStr, "'", "''") & "' and 停用=false and 删除=false ")
            ' The stock filter applies only to 减少 documents when zero-stock items are hidden.
            ' Settings 1 or 3 check book仓库 quantity in warehouse CK; other values check total 数量.
            ' With LOC_Int_QTLS_nodisp_zerokc_cjsp = 1, items with a non-zero 库存指向bkid are kept
            ' even at zero stock. The same filter is rebuilt for every query below.
            If YW = "减少" Then
                If NoDisp_ZeroKC_Sp_Flag Then
                    Select Case LOA_Int_xskcbztx
                        Case 1, 3
                            If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                                curSQlstr.Append(" and ( bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "') or 库存指向bkid <>0 )")
                            Else
                                curSQlstr.Append(" and bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "')")
                            End If
                        Case Else
                            If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                                curSQlstr.Append(" and (数量<>0 or 库存指向bkid <>0 )")
                            Else
                                curSQlstr.Append(" and 数量<>0")
                            End If
                    End Select
                End If
            End If
            If Not IsNothing(sqlrd) Then sqlrd.Close()
            CNmain.RunSql(curSQlstr.ToString, sqlrd)
            CurEnumDataRowCount = 0
            Do While sqlrd.Read
                CurEnumDataRowCount += 1
                ' ReDim on each row keeps only the last bkid; the count decides what happens next.
                ReDim ret_bkid(0)
                ret_bkid(0) = OC_DbFiledVal_Ret_StrVal(sqlrd("bkid"))
            Loop
            sqlrd.Close()
            ' Zero rows fall through to the general search below.
            If CurEnumDataRowCount = 1 Then
                Return ret_bkid
            ElseIf CurEnumDataRowCount > 1 Then
                Dim dlg As New frmDoc_Find
                If dlg Is Nothing OrElse dlg.IsDisposed Then
                    Return Nothing
                End If
                dlg.Set_Window_Work_State(Select_Mode)
                dlg.UC_Select_Ck1.Init_Val_Samp_CK(CK)

                curSQlstr = New StringBuilder
                ' Same barcode and stock conditions as the pass above, without the select, for the
                ' dialog to run itself.
                curSQlstr.Append(" bookinfo.[条形码]='" & Replace(FindStr, "'", "''") & "' and bookinfo.停用=false and bookinfo.删除=false  ")
                If YW = "减少" Then
                    If NoDisp_ZeroKC_Sp_Flag Then
                        Select Case LOA_Int_xskcbztx
                            Case 1, 3
                                If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                                    curSQlstr.Append(" and ( bookinfo.bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "') or bookinfo.库存指向bkid <>0 )")
                                Else
                                    curSQlstr.Append(" and bookinfo.bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "')")
                                End If
                            Case Else
                                If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                                    curSQlstr.Append(" and (bookinfo.数量<>0 or bookinfo.库存指向bkid <>0 )")
                                Else
                                    curSQlstr.Append(" and bookinfo.数量<>0")
                                End If
                        End Select
                    End If
                End If
                dlg.Set_Window_Findsql(curSQlstr.ToString, True)
                dlg.WindowState = FormWindowState.Normal
                If dlg.ShowDialog = DialogResult.OK Then
                    Return dlg.Select_SP_2
                End If
                ' Cancelling returns {0} instead of Nothing, so callers can tell a cancel apart
                ' from no match.
                ReDim ret_bkid(0)
                ret_bkid(0) = 0
                Return ret_bkid
            End If
        End If
        '未匹配到商品，直接跳转继续匹配

        '开始查询相类似的数据
        curSQlstr = New StringBuilder
        curSQlstr.Append("select [bkid]   from [bookinfo] where ")
        ' Like mode reuses the configurable multi-field search; otherwise barcode or 书号 must match
        ' exactly.
        If Compare_mode = "like" Then
            curSQlstr.Append(OC_Get_find_sqlstr(FindStr))
        Else
            curSQlstr.Append(" ([条形码]='" & Replace(FindStr, "'", "''") & "' or 书号='" & Replace(FindStr, "'", "''") & "')")
        End If
        If YW = "减少" Then
            If NoDisp_ZeroKC_Sp_Flag Then
                '不显示0库存商品
                Select Case LOA_Int_xskcbztx
                    Case 1, 3
                        If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                            curSQlstr.Append(" and ( bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "') or 库存指向bkid <>0 )")
                        Else
                            curSQlstr.Append(" and bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "')")
                        End If
                    Case Else
                        If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                            curSQlstr.Append(" and (数量<>0 or 库存指向bkid <>0 )")
                        Else
                            curSQlstr.Append(" and 数量<>0")
                        End If
                End Select
            End If
        End If

        If Not IsNothing(sqlrd) Then sqlrd.Close()
        CNmain.RunSql(curSQlstr.ToString, sqlrd)
        If Not sqlrd.HasRows Then
            sqlrd.Close()
            Return Nothing
        Else
            CurEnumDataRowCount = 0
            Do While sqlrd.Read
                CurEnumDataRowCount += 1
                ReDim ret_bkid(0)
                ret_bkid(0) = OC_DbFiledVal_Ret_StrVal(sqlrd("bkid"))
            Loop
            sqlrd.Close()
            If CurEnumDataRowCount = 1 Then
                Return ret_bkid
            Else
                ' The warning appears only when the threshold is at least 5 and the count exceeds
                ' it. Example: threshold 20 and 35 matches asks, defaulting to No. Any threshold
                ' below 5 never prompts.
                If LOC_Int_Find_Doc_Max_Prompt_Num >= 5 And CurEnumDataRowCount > LOC_Int_Find_Doc_Max_Prompt_Num Then
                    curSQlstr = New StringBuilder
                    curSQlstr.Append("符合条件匹配到的商品种数【" & CurEnumDataRowCount.ToString & "】，您确认要继续吗？")
                    curSQlstr.Append(vbNewLine & vbNewLine & "建议录入更加详细的内容，以更加精确查找到商品；")
                    curSQlstr.Append(vbNewLine & "可以【系统设置】中调整提醒此窗口的商品数。")
                    If MessageBox.Show(curSQlstr.ToString, "检索商品过多", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        Return Nothing
                    End If
                End If

                Dim dlg As New frmDoc_Find
                If dlg Is Nothing OrElse dlg.IsDisposed Then
                    Return Nothing
                End If
                dlg.Set_Window_Work_State(Select_Mode)
                dlg.UC_Select_Ck1.Init_Val_Samp_CK(CK)


                ' The condition for the dialog is rebuilt with the same stock filter, prefixed
                ' with bookinfo.
                curSQlstr = New StringBuilder
                If Compare_mode = "like" Then
                    curSQlstr.Append(OC_Get_find_sqlstr(FindStr))
                Else
                    curSQlstr.Append(" (bookinfo.[条形码]='" & Replace(FindStr, "'", "''") & "' or bookinfo.书号='" & Replace(FindStr, "'", "''") & "')")
                End If
                If YW = "减少" Then
                    If NoDisp_ZeroKC_Sp_Flag Then
                        '不显示0库存商品
                        Select Case LOA_Int_xskcbztx
                            Case 1, 3
                                If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                                    curSQlstr.Append(" and ( bookinfo.bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "') or bookinfo.库存指向bkid <>0 )")
                                Else
                                    curSQlstr.Append(" and bookinfo.bkid in (select bkid from book仓库 where 数量<>0 and 仓库='" & Replace(CK, "'", "''") & "')")
                                End If
                            Case Else
                                If LOC_Int_QTLS_nodisp_zerokc_cjsp = 1 Then
                                    curSQlstr.Append(" and (bookinfo.数量<>0 or bookinfo.库存指向bkid <>0 )")
                                Else
                                    curSQlstr.Append(" and bookinfo.数量<>0")
                                End If
                        End Select
                    End If
                End If

                dlg.Set_Window_Findsql(curSQlstr.ToString, True)
                dlg.WindowState = FormWindowState.Normal

                If dlg.ShowDialog = DialogResult.OK Then
                    Return dlg.Select_SP_2
                Else
                    ' Cancelling the picker returns {0}, as in the barcode pass.
                    Dim tmp_long(0) As Long
                    tmp_long(0) = 0
                    Return tmp_long
                End If
            End If
        End If
    End Function


End Module
