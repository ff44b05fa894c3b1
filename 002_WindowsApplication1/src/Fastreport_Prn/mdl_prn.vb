' Builds the DataTables that FastReport reports bind to. Company, supplier and customer header
' tables each get a fixed set of string columns and one row, while grid contents are copied cell
' by cell as displayed text. Single values can also be appended as one-row columns. Every method
' adds columns to the table it is given, so a column name already present makes Columns.Add throw;
' the supplier and customer fills share names such as 开户行1, 税号 and 备注 and cannot target the same
' table. Prn_Fill_Dgv_To_DataTable reads, and may overwrite, the shared discount format
' LOC_Str_Prn_Zk_Xsd. Option Compare Text makes the Select Case matches on column names
' case-insensitive.
Option Compare Text
Imports FastReport
Namespace Fastreport_Prn
    Module Mdl_prn
        ''' <summary>
        ''' Sets the FastReport resource locale from the .frl file, then adds eleven company columns
        ''' and a single row filled from the LOC_Str_gs* globals.
        ''' </summary>
        Public Sub Prn_Fill_Gsxx(ByVal Dt_Hz As DataTable)
            Utils.Res.LoadLocale("Chinese (Simplified).frl")
            With Dt_Hz
                .Columns.Add("公司名称", GetType(String))
                .Columns.Add("公司联系人", GetType(String))
                .Columns.Add("公司电话", GetType(String))
                .Columns.Add("公司手机", GetType(String))
                .Columns.Add("公司传真", GetType(String))
                .Columns.Add("公司地址", GetType(String))
                .Columns.Add("公司邮箱", GetType(String))
                .Columns.Add("公司网址", GetType(String))
                .Columns.Add("公司开户行", GetType(String))
                .Columns.Add("公司帐号", GetType(String))
                .Columns.Add("公司税号", GetType(String))
                ' Rows.Add maps values to columns by position, so this argument list must keep the
                ' same order and count (eleven) as the Columns.Add calls above.
                .Rows.Add(LOC_Str_gsmc, LOC_Str_gslxr, LOC_Str_gsdh, LOC_Str_gssj, LOC_Str_gscz, LOC_Str_gsdz, LOC_Str_gse_mail, LOC_Str_gshttp, LOC_Str_gskhh, LOC_Str_gszh, LOC_Str_gssh)
            End With

        End Sub

        ''' <summary>
        ''' Copies every grid row into DT as text, using FormattedValue, which is what the grid
        ''' shows rather than the underlying value. Column names are taken from the grid's
        ''' DataSource, so that source must be a DataTable whose column order matches the grid's
        ''' columns.
        ''' </summary>
        Public Sub DGV_TO_DT(ByVal dgv As DataGridView, ByRef DT As DataTable)
            Dim dt2 As New DataTable
            dt2 = dgv.DataSource

            Dim b As String = ""
            Dim name As Object = Nothing

            Dim i, j As Integer

            For j = 0 To dgv.Columns.Count - 1
                ' Grid column j is named after source-table column j, so a reordered or
                ' hidden-column grid would pair names and values differently.
                DT.Columns.Add(dt2.Columns(j).ColumnName, GetType(String))
            Next
            ' The row count comes from the source table while the values come from dgv.Rows(i), so
            ' the grid is expected to show the table's rows in the same order.
            For i = 0 To dt2.Rows.Count - 1

                Dim d As DataRow = DT.NewRow

                For j = 0 To dgv.Columns.Count - 1
                    ' Writes into the last dgv.Columns.Count columns of DT. For example, if DT
                    ' already had 3 columns and the grid has 5, grid column 0 goes to index 3 - 5
                    ' + 5 + 0 = 3, so earlier columns are left untouched.
                    d(DT.Columns.Count - dgv.Columns.Count + j) = dgv.Rows(i).Cells(j).FormattedValue
                Next
                DT.Rows.Add(d)
            Next
        End Sub

        ''' <summary>
        ''' Loads one supplier by gysbh and flattens it into 27 detail columns plus three blocks of
        ''' six contact columns (45 in all), with a single row.
        ''' </summary>
        Public Sub Prn_Fill_Gysxx(ByVal Dt_Hz As DataTable, ByVal gysbh As String)
            Dim Class_Gys As New Class_GYS
            ' Every value written below is read from Class_Gys.Gysxx after this call.
            Class_Gys.Gys_Read(gysbh, "")

            With Dt_Hz
                .Columns.Add("供应商编号", GetType(String))
                .Columns.Add("供应商名称", GetType(String))
                .Columns.Add("供应商类别", GetType(String))
                .Columns.Add("供应商电话", GetType(String))
                .Columns.Add("供应商手机", GetType(String))
                .Columns.Add("供应商传真", GetType(String))
                .Columns.Add("供应商邮箱", GetType(String))
                .Columns.Add("供应商网址", GetType(String))
                .Columns.Add("供应商邮编", GetType(String))
                .Columns.Add("供应商QQ", GetType(String))
                .Columns.Add("供应商地址", GetType(String))
                .Columns.Add("开户行1", GetType(String))
                .Columns.Add("帐号1", GetType(String))
                .Columns.Add("开户行2", GetType(String))
                .Columns.Add("帐号2", GetType(String))
                .Columns.Add("税号", GetType(String))
                .Columns.Add("货款结算方式", GetType(String))
                .Columns.Add("发货方式", GetType(String))
                .Columns.Add("经营范围", GetType(String))
                .Columns.Add("信用等级", GetType(String))
                .Columns.Add("付款期限", GetType(String))
                .Columns.Add("备注", GetType(String))
                .Columns.Add("总采购额", GetType(String))
                .Columns.Add("总计付款", GetType(String))
                .Columns.Add("总计预付", GetType(String))
                .Columns.Add("总计去零", GetType(String))
                .Columns.Add("总计应付", GetType(String))

                .Columns.Add("供应商联系人", GetType(String))
                .Columns.Add("供应商联系人职务1", GetType(String))
                .Columns.Add("供应商联系人电话1", GetType(String))
                .Columns.Add("供应商联系人手机1", GetType(String))
                .Columns.Add("供应商联系人qq1", GetType(String))
                .Columns.Add("供应商联系人email1", GetType(String))

                .Columns.Add("供应商联系人2", GetType(String))
                .Columns.Add("供应商联系人职务2", GetType(String))
                .Columns.Add("供应商联系人电话2", GetType(String))
                .Columns.Add("供应商联系人手机2", GetType(String))
                .Columns.Add("供应商联系人qq2", GetType(String))
                .Columns.Add("供应商联系人email2", GetType(String))

                .Columns.Add("供应商联系人3", GetType(String))
                .Columns.Add("供应商联系人职务3", GetType(String))
                .Columns.Add("供应商联系人电话3", GetType(String))
                .Columns.Add("供应商联系人手机3", GetType(String))
                .Columns.Add("供应商联系人qq3", GetType(String))
                .Columns.Add("供应商联系人email3", GetType(String))
                ' Values are positional, so their order must match the columns above. Khh0/Zh0
                ' fill 开户行1/帐号1, and Lxr(0) fills the unsuffixed contact column plus the "1"
                ' columns, so Lxr needs at least three entries. Money totals use the
                ' LOA_Str_dj_xsd format; with "0.00", 1234.5 becomes "1234.50". Fkqx uses plain
                ' ToString.
                .Rows.Add(Class_Gys.Gysxx.gysbh, _
                          Class_Gys.Gysxx.gysmc, _
                          Class_Gys.Gysxx.Lb, _
                          Class_Gys.Gysxx.Dh, _
                          Class_Gys.Gysxx.Sj, _
                          Class_Gys.Gysxx.Cz, _
                          Class_Gys.Gysxx.Email, _
                          Class_Gys.Gysxx.Http, _
                          Class_Gys.Gysxx.Yb, _
                          Class_Gys.Gysxx.qq, _
                          Class_Gys.Gysxx.Dz, _
                          Class_Gys.Gysxx.Khh0, _
                          Class_Gys.Gysxx.Zh0, _
                          Class_Gys.Gysxx.Khh1, _
                          Class_Gys.Gysxx.Zh1, _
                          Class_Gys.Gysxx.Sh, _
                          Class_Gys.Gysxx.Jsfs, _
                          Class_Gys.Gysxx.Fhfs, _
                          Class_Gys.Gysxx.Jyfw, _
                          Class_Gys.Gysxx.Xydj, _
                          Class_Gys.Gysxx.Fkqx.ToString, _
                          Class_Gys.Gysxx.Bz, _
                          Class_Gys.Gysxx.Zje.ToString(LOA_Str_dj_xsd), _
                          Class_Gys.Gysxx.Zfk.ToString(LOA_Str_dj_xsd), _
                          Class_Gys.Gysxx.Zyuf.ToString(LOA_Str_dj_xsd), _
                          Class_Gys.Gysxx.Zql.ToString(LOA_Str_dj_xsd), _
                          Class_Gys.Gysxx.Zyif.ToString(LOA_Str_dj_xsd), _
                          Class_Gys.Gysxx.Lxr(0).Xm, _
                          Class_Gys.Gysxx.Lxr(0).Zw, _
                          Class_Gys.Gysxx.Lxr(0).Dh, _
                          Class_Gys.Gysxx.Lxr(0).Sj, _
                          Class_Gys.Gysxx.Lxr(0).Qq, _
                          Class_Gys.Gysxx.Lxr(0).Email, _
                          Class_Gys.Gysxx.Lxr(1).Xm, _
                          Class_Gys.Gysxx.Lxr(1).Zw, _
                          Class_Gys.Gysxx.Lxr(1).Dh, _
                          Class_Gys.Gysxx.Lxr(1).Sj, _
                          Class_Gys.Gysxx.Lxr(1).Qq, _
                          Class_Gys.Gysxx.Lxr(1).Email, _
                          Class_Gys.Gysxx.Lxr(2).Xm, _
                          Class_Gys.Gysxx.Lxr(2).Zw, _
                          Class_Gys.Gysxx.Lxr(2).Dh, _
                          Class_Gys.Gysxx.Lxr(2).Sj, _
                          Class_Gys.Gysxx.Lxr(2).Qq, _
                          Class_Gys.Gysxx.Lxr(2).Email)
            End With

        End Sub

        ''' <summary>
        ''' Same pattern as the supplier fill for one customer: 28 detail columns (one more than
        ''' suppliers, the 欠款上限 credit limit) plus 18 contact columns, giving 46 columns and one
        ''' row.
        ''' </summary>
        Public Sub Prn_Fill_khxx(ByVal Dt_Hz As DataTable, ByVal khbh As String)
            Dim Class_Kh As New Class_Kh
            Class_Kh.KH_Read(khbh, "")

            With Dt_Hz
                .Columns.Add("客户编号", GetType(String))
                .Columns.Add("客户名称", GetType(String))
                .Columns.Add("客户类别", GetType(String))
                .Columns.Add("客户电话", GetType(String))
                .Columns.Add("客户手机", GetType(String))
                .Columns.Add("客户传真", GetType(String))
                .Columns.Add("客户邮箱", GetType(String))
                .Columns.Add("客户网址", GetType(String))
                .Columns.Add("客户邮编", GetType(String))
                .Columns.Add("客户QQ", GetType(String))
                .Columns.Add("客户地址", GetType(String))
                .Columns.Add("开户行1", GetType(String))
                .Columns.Add("帐号1", GetType(String))
                .Columns.Add("开户行2", GetType(String))
                .Columns.Add("帐号2", GetType(String))
                .Columns.Add("税号", GetType(String))
                .Columns.Add("货款结算方式", GetType(String))
                .Columns.Add("发货方式", GetType(String))
                .Columns.Add("经营范围", GetType(String))
                .Columns.Add("信用等级", GetType(String))
                .Columns.Add("欠款期限", GetType(String))
                .Columns.Add("欠款上限", GetType(String))
                .Columns.Add("备注", GetType(String))
                .Columns.Add("总销售额", GetType(String))
                .Columns.Add("总计收款", GetType(String))
                .Columns.Add("总计预收", GetType(String))
                .Columns.Add("总计去零", GetType(String))
                .Columns.Add("总计应收", GetType(String))

                .Columns.Add("客户联系人", GetType(String))
                .Columns.Add("客户联系人职务1", GetType(String))
                .Columns.Add("客户联系人电话1", GetType(String))
                .Columns.Add("客户联系人手机1", GetType(String))
                .Columns.Add("客户联系人qq1", GetType(String))
                .Columns.Add("客户联系人email1", GetType(String))

                .Columns.Add("客户联系人2", GetType(String))
                .Columns.Add("客户联系人职务2", GetType(String))
                .Columns.Add("客户联系人电话2", GetType(String))
                .Columns.Add("客户联系人手机2", GetType(String))
                .Columns.Add("客户联系人qq2", GetType(String))
                .Columns.Add("客户联系人email2", GetType(String))

                .Columns.Add("客户联系人3", GetType(String))
                .Columns.Add("客户联系人职务3", GetType(String))
                .Columns.Add("客户联系人电话3", GetType(String))
                .Columns.Add("客户联系人手机3", GetType(String))
                .Columns.Add("客户联系人qq3", GetType(String))
                .Columns.Add("客户联系人email3", GetType(String))
                ' Positional again: Qkqx is plain ToString, while Qksx and the five totals use
                ' LOA_Str_dj_xsd. Lxr(0) through Lxr(2) must all exist.
                .Rows.Add(Class_Kh.Khxx.Khbh, Class_Kh.Khxx.Khmc, Class_Kh.Khxx.Lb, Class_Kh.Khxx.Dh, Class_Kh.Khxx.Sj, _
                          Class_Kh.Khxx.Cz, Class_Kh.Khxx.Email, Class_Kh.Khxx.Http, Class_Kh.Khxx.Yb, _
                          Class_Kh.Khxx.qq, Class_Kh.Khxx.Dz, Class_Kh.Khxx.Khh0, Class_Kh.Khxx.Zh0, _
                          Class_Kh.Khxx.Khh1, Class_Kh.Khxx.Zh1, Class_Kh.Khxx.Sh, Class_Kh.Khxx.Jsfs, _
                          Class_Kh.Khxx.Fhfs, Class_Kh.Khxx.Jyfw, Class_Kh.Khxx.Xydj, Class_Kh.Khxx.Qkqx.ToString, _
                          Class_Kh.Khxx.Qksx.ToString(LOA_Str_dj_xsd), Class_Kh.Khxx.Bz, Class_Kh.Khxx.Zje.ToString(LOA_Str_dj_xsd), _
                          Class_Kh.Khxx.Zsk.ToString(LOA_Str_dj_xsd), Class_Kh.Khxx.ZyUs.ToString(LOA_Str_dj_xsd), _
                          Class_Kh.Khxx.Zql.ToString(LOA_Str_dj_xsd), Class_Kh.Khxx.Zyis.ToString(LOA_Str_dj_xsd), _
                          Class_Kh.Khxx.Lxr(0).Xm, Class_Kh.Khxx.Lxr(0).Zw, Class_Kh.Khxx.Lxr(0).Dh, Class_Kh.Khxx.Lxr(0).Sj, _
                          Class_Kh.Khxx.Lxr(0).Qq, Class_Kh.Khxx.Lxr(0).Email, Class_Kh.Khxx.Lxr(1).Xm, Class_Kh.Khxx.Lxr(1).Zw, _
                          Class_Kh.Khxx.Lxr(1).Dh, Class_Kh.Khxx.Lxr(1).Sj, Class_Kh.Khxx.Lxr(1).Qq, Class_Kh.Khxx.Lxr(1).Email, _
                          Class_Kh.Khxx.Lxr(2).Xm, Class_Kh.Khxx.Lxr(2).Zw, Class_Kh.Khxx.Lxr(2).Dh, Class_Kh.Khxx.Lxr(2).Sj, _
                          Class_Kh.Khxx.Lxr(2).Qq, Class_Kh.Khxx.Lxr(2).Email)
            End With
        End Sub

        ''' <summary>
        ''' Copies all grid columns (named by the grid column Name) and rows into Dt as display
        ''' text. It swaps square brackets for full-width ones and reformats Decimal discount
        ''' columns. Optionally it adds "_百分比" percentage columns and a 书名 copy of 品名. Rows and
        ''' cells are addressed by position from 0, so Dt is expected to start with no rows or
        ''' columns.
        ''' </summary>
        Public Sub Prn_Fill_Dgv_To_DataTable(ByRef Dt As DataTable, ByRef Dgv As DataGridView, Optional ByVal ADD_COL_SM_flag As Boolean = True, Optional ByVal ADD_COL_bfb_flag As Boolean = True)
#Region "声明区"
            Dim arr_Dgv_Zk_Col_Name() As String = Nothing   '打印折扣需要添加的列(数组)
            Dim arr_Dgv_Zk_Col_Name_bfb() As String = Nothing   '打印折扣比例需要添加的列(数组)
            Dim x, xx, row_s, row_e As Integer
            Dim row_Ct, col_Ct As Integer
#End Region

            ' Only these four formats are kept. Any other value, such as "0" or "#.##", is
            ' replaced by "0.00" in the shared variable itself, so later callers see the change.
            Select Case LOC_Str_Prn_Zk_Xsd
                Case "0.0", "0.00", "0.000", "0.0000"

                Case Else
                    LOC_Str_Prn_Zk_Xsd = "0.00"
            End Select
            '-------------------------------------------------
            '1:添加列到DataTable
            row_Ct = -1
            ' row_Ct counts the discount columns found, starting at -1 so it always equals the
            ' last filled array index. Two matches leave it at 1; none leaves it at -1, the arrays
            ' stay Nothing and the percentage loop runs zero times.
            For col_Ct = 0 To Dgv.Columns.Count - 1
                Dt.Columns.Add(Dgv.Columns(col_Ct).Name, GetType(String))

                Select Case Dgv.Columns(col_Ct).Name
                    Case "折扣", "零售折扣", "最低零售折扣", "会员折扣", "批发折扣1", "批发折扣2", "最低批发折扣", "进货折扣" '折扣等列加上%号显示
                        row_Ct += 1
                        ' Both arrays grow by one per match and stay parallel: index k holds a
                        ' discount column name and that name plus "_百分比".
                        ReDim Preserve arr_Dgv_Zk_Col_Name(row_Ct)
                        arr_Dgv_Zk_Col_Name(row_Ct) = Dgv.Columns(col_Ct).Name
                        ReDim Preserve arr_Dgv_Zk_Col_Name_bfb(row_Ct)
                        arr_Dgv_Zk_Col_Name_bfb(row_Ct) = Dgv.Columns(col_Ct).Name & "_百分比"
                End Select

            Next

            '2:添加折扣比例显示列到DataTable

            If ADD_COL_bfb_flag = True Then
                For x = 0 To row_Ct
                    ' The existence check keeps a second grid column with the same discount name,
                    ' or a pre-existing column, from causing a duplicate-name exception.
                    If MyProg.Mdl_公共子程序.Check_Dt_ColName_Exist_Flag(Dt, arr_Dgv_Zk_Col_Name_bfb(x)) = False Then
                        Dt.Columns.Add(arr_Dgv_Zk_Col_Name_bfb(x), GetType(String))
                    End If

                Next
            End If
#Region "循环添加行到DataTable"

            '3:循环添加行到DataTable
            For row_s = 0 To Dgv.Rows.Count - 1

                ' A blank row is appended and then filled through Dt.Rows(row_s), which lines up
                ' only because Dt started empty.
                Dt.Rows.Add()

                For row_e = 0 To Dgv.Columns.Count - 1
                    ' Every cell first receives the grid's formatted text; discount columns may
                    ' overwrite it below.
                    Dt.Rows(row_s)(row_e) = Dgv.Rows(row_s).Cells(row_e).FormattedValue

                    ' Only the presence of "[" triggers the swap, so text like "a]b" keeps its "]"
                    ' unchanged.
                    If Dt.Rows(row_s)(row_e).ToString.IndexOf("[") >= 0 Then
                        '解决书名里的[和]号导致打印标签里的条码乱码上下窜行的问题
                        Dt.Rows(row_s)(row_e) = Dt.Rows(row_s)(row_e).ToString.Replace("[", "【").Replace("]", "】")
                    End If


                    Select Case Dgv.Columns(row_e).Name
                        Case "折扣", "零售折扣", "最低零售折扣", "会员折扣", "批发折扣1", "批发折扣2", "最低批发折扣", "进货折扣" '折扣等列加上%号显示
                            ' Only Decimal-typed discount columns are reformatted. Other types
                            ' keep the grid's formatted text and get no percentage value.
                            If Dgv.Columns(row_e).ValueType Is GetType(Decimal) Then
                                If IsDBNull(Dgv.Rows(row_s).Cells(row_e).Value) = False AndAlso IsNothing(Dgv.Rows(row_s).Cells(row_e).Value) = False Then

                                Else
                                    ' A null or DBNull discount skips to the next column. The cell
                                    ' keeps its formatted text and the percentage cell stays
                                    ' DBNull.
                                    Continue For
                                End If

                                ' The discount is re-rendered with LOC_Str_Prn_Zk_Xsd. For
                                ' example, 0.85 with "0.00" gives "0.85", and the percentage line
                                ' gives 0.85 * 100 = "85.00%".
                                Dt.Rows(row_s)(row_e) = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(Dgv.Rows(row_s).Cells(row_e).Value).ToString(LOC_Str_Prn_Zk_Xsd)
                                If ADD_COL_bfb_flag = True Then
                                    ' The percentage column is found by name, and it exists
                                    ' because the same flag caused it to be added in step 2.
                                    Dt.Rows(row_s)(Dgv.Columns(row_e).Name & "_百分比") = (MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(Dgv.Rows(row_s).Cells(row_e).Value) * 100).ToString("0.00") & "%"
                                End If
                            End If
                    End Select
                Next
            Next
#End Region
            '----------------------------------------------
            '添加书名列，要不标签里绑定书名报错
            If ADD_COL_SM_flag = True Then
                ' 书名 is added only when 品名 exists and 书名 does not. It copies the already-processed
                ' text, so brackets are already full-width.
                If MyProg.Mdl_公共子程序.Check_Dt_ColName_Exist_Flag(Dt, "品名") = True Then
                    If MyProg.Mdl_公共子程序.Check_Dt_ColName_Exist_Flag(Dt, "书名") = False Then
                        Dt.Columns.Add("书名", GetType(String))
                        For xx = 0 To Dt.Rows.Count - 1
                            Dt.Rows(xx)("书名") = Dt.Rows(xx)("品名")
                        Next
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Ensures at least one row exists, then adds a string column and sets it on row 0 only;
        ''' any other rows hold DBNull there. A name already in Dt makes Columns.Add throw.
        ''' </summary>
        Public Sub Dt_Add_ColAndVal_Str(ByVal Dt As DataTable, ByVal ColName As String, ByVal ColVal As String)
            If Dt.Rows.Count = 0 Then
                Dt.Rows.Add()
            End If

            Dt.Columns.Add(ColName, GetType(String))
            Dt.Rows(0)(ColName) = ColVal
        End Sub

        ''' <summary>
        ''' Same as the string version, but the column is typed Decimal so the value stays numeric
        ''' rather than text.
        ''' </summary>
        Public Sub Dt_Add_ColAndVal_Num(ByVal Dt As DataTable, ByVal ColName As String, ByVal ColVal As Decimal)
            If Dt.Rows.Count = 0 Then
                Dt.Rows.Add()
            End If

            Dt.Columns.Add(ColName, GetType(Decimal))
            Dt.Rows(0)(ColName) = ColVal
        End Sub

    End Module
End Namespace
