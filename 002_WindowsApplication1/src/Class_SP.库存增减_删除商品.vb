' Keeps product records in an OleDb database: supplier price rows, per-warehouse stock and the
' product's total stock, a stock check before goods go out, product deletion across related
' tables, and lookups by id, name, barcode and price. Each method builds SQL text in the shared
' SqlStr field and runs it through CNmain.RunSql, which either fills a data reader or reports how
' many rows were updated. Readers are closed in Finally. Exceptions are shown in a message box and
' turned into False or 0 rather than rethrown. Stock writers keep [book仓库] (one row per product
' and warehouse) and [bookinfo].[数量] (the product total) in step. Option Compare Text makes VB
' string comparisons here case-insensitive, but the SQL comparisons follow the database's own
' rules.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.OffLineSale

Partial Public Class Class_SP

    ''' <summary>
    ''' 更新供应商价格表
    ''' </summary>
    Public Function Gysdj_Chg(ByVal Sou_bkid As Long, ByVal NewAdd_jhjg() As _Jhdj) As Boolean
        Dim Rs As OleDbDataReader = Nothing
        Try
            ' Passing Nothing means the product should have no supplier price rows at all, so they
            ' are only deleted.
            If NewAdd_jhjg Is Nothing Then
                SqlStr = "delete * from [book进货折扣] where [bkid]=" & Sou_bkid
                CNmain.RunSql(SqlStr.ToString())

                Return True
            Else
                ' Before the rows are replaced, the stored quantity and date of each supplier are
                ' copied into the matching entry of the new array (matched on supplier number,
                ' first match only). Entries with no stored row keep the Sl and Rq_Str they came
                ' with.
                SqlStr = "select 供应商编号,数量,日期 from [book进货折扣] where [bkid]=" & Sou_bkid
                CNmain.RunSql(SqlStr.ToString(), Rs)

                While Rs.Read
                    For Jc As Integer = 0 To NewAdd_jhjg.GetUpperBound(0)
                        If NewAdd_jhjg(Jc).Gysbh = Rs("供应商编号") Then
                            NewAdd_jhjg(Jc).Sl = OC_DbFiledVal_Ret_DecimalVal(Rs("数量"))
                            NewAdd_jhjg(Jc).Rq_Str = OC_DbFiledVal_Ret_StrVal(Rs("日期"))
                            Exit For
                        End If
                    Next
                End While

                ' The product's rows are deleted and then rewritten from the array, so the array
                ' becomes the whole supplier list for this bkid. The delete runs before
                ' Gysdj_Save, so a False from the save returns after the old rows are already
                ' gone.
                SqlStr = "delete * from [book进货折扣] where [bkid]=" & Sou_bkid
                CNmain.RunSql(SqlStr.ToString())
                If Not Gysdj_Save(NewAdd_jhjg) Then Return False


                Return True
            End If


        Catch ex As Exception
            MsgBox("更新供应商价格表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' In the Nothing branch Rs was never filled, so the check only closes a reader that
            ' was actually opened.
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

#Region "增加、修改商品库存、调整商品库存"

    ''' <summary>
    ''' SL is a signed change, not a new level: it is added to the warehouse row and to the product
    ''' total in [bookinfo]. The flags optionally also set the last-sale time and add TotalSaleSL to
    ''' the cumulative sold quantity in the same update.
    ''' </summary>
    Public Function SPKC_Add(ByVal Bkid As Long, ByVal Ckname As String, ByVal SL As Decimal, _
                             ByVal Cj_Flag As Boolean, _
                             ByVal Update_zhsalesj_flag As Boolean, ByVal zhsalesj As String, _
                             ByVal Update_TotalSaleSL_flag As Boolean, ByVal TotalSaleSL As Decimal) As Boolean
        Dim rowupd As Integer

        ' A zero id or a zero change is a no-op that still reports success.
        If Bkid = 0 Or SL = 0 Then Return True

        Try
            SqlStr = "update [book仓库] set [数量]=[数量] + " & SL & " where bkid=" & Bkid & " and [仓库]='" & Replace(Ckname, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, rowupd)

            ' No row matched, so this product has no row yet for this warehouse, and SL becomes
            ' its starting quantity. For example, taking out 3 from an unseen warehouse inserts
            ' -3.
            If rowupd < 1 Then
                CNmain.RunSql("insert into [book仓库] (bkid,仓库,数量) values (" & Bkid & ",'" & Replace(Ckname, "'", "''") & "'," & SL & ")")
            End If

            SqlStr = "update [bookinfo] set [数量]=[数量] + " & SL & ""

            If Update_zhsalesj_flag Then
                SqlStr = SqlStr & ",[最后销售时间] = '" & Replace(zhsalesj, "'", "''") & "'"
            End If

            If Update_TotalSaleSL_flag Then
                SqlStr = SqlStr & ",[总销售数量] = [总销售数量] + " & TotalSaleSL
            End If

            SqlStr = SqlStr & " where bkid=" & Bkid
            CNmain.RunSql(SqlStr)

            ' Only when online, and only for outbound changes (SL < 0) with Cj_Flag set, is
            ' SP_KCSL_cj called for this warehouse. It runs after both tables are already updated.
            If Not Cur_OffLine_State_Flag Then
                If SL < 0 And Cj_Flag Then
                    SP_KCSL_cj(Bkid, Ckname)
                End If
            End If

            Return True

        Catch ex As Exception
            MsgBox("商品库存变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally

        End Try
    End Function

    ''' <summary>
    ''' 该函数用于直接修改商品的实际库存，参数SL，直接写入数据库
    ''' </summary>
    Public Function SPKC_Chg(ByVal Bkid As Long, ByVal Ckname As String, ByVal SL As Decimal) As Boolean
        Dim Spkcsl As Decimal
        Dim rowupd As Integer
        ' Unlike SPKC_Add, SL = 0 is accepted here, because it is an absolute level and can set
        ' stock to zero.
        If Bkid = 0 Then Return True

        Try
            SqlStr = "update [book仓库] set [数量]=" & SL & " where bkid=" & Bkid & " and [仓库]='" & Replace(Ckname, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, rowupd)

            If rowupd < 1 Then
                SqlStr = "insert into [book仓库] (bkid,仓库,数量) values (" & Bkid & ",'" & Replace(Ckname, "'", "''") & "'," & SL & ")"
                CNmain.RunSql(SqlStr.ToString)
            End If

            ' The total is read back rather than adjusted by a delta. An empty warehouse name asks
            ' Get_SP_KCSL for all warehouses, as the whole-stock modes of SPKC_Check_FKC do.
            ' [bookinfo].[数量] therefore ends up as the recomputed total.
            Spkcsl = Get_SP_KCSL(Bkid, "")

            SqlStr = "update [bookinfo] set [数量]=" & Spkcsl & " where bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString)

            Return True

        Catch ex As Exception
            MsgBox("商品库存变更有误！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally

        End Try
    End Function

    ''' <summary>
    ''' 检查即将出库商品库存数量是否够
    ''' </summary>
    Public Function SPKC_Check_FKC(ByVal bkid() As Long, ByVal SL() As Decimal, ByVal CK As String _
                                   , ByVal Check_Cj_Flag As Boolean) As Boolean
        Dim Spkcsl As Decimal
        Dim bkid_b() As Long, SL_large(0) As Decimal
        Dim i As Integer, count_dulicate As Integer = -1
        Dim bfind As Boolean
        Dim SPKC_FKC_CheckResult() As Decimal, SPKC_FKC_CheckResult_BKID() As Long


        ' Mode 0 turns the check off, and offline operation skips it too. Both cases report enough
        ' stock.
        If LOA_Int_xskcbztx = 0 Then Return True
        If Cur_OffLine_State_Flag Then Return True

        '检查并合并
        ReDim bkid_b(0), SL_large(0)

        ' Merges repeated bkids and sums their quantities. For example, bkid {5,7,5} with SL
        ' {-2,-1,-3} becomes {5,7} with {-5,-1}. count_dulicate starts at -1, so the first item
        ' skips the inner loop and fills slot 0. With an empty input, one slot of bkid 0 and
        ' quantity 0 is left, and it passes the check.
        For i = 0 To bkid.GetUpperBound(0)
            bfind = False

            For Kj As Integer = 0 To count_dulicate
                If bkid_b(Kj) = bkid(i) Then
                    SL_large(Kj) += SL(i)
                    bfind = True
                End If
            Next

            If Not bfind Then
                count_dulicate += 1

                ReDim Preserve bkid_b(count_dulicate), SL_large(count_dulicate)
                bkid_b(count_dulicate) = bkid(i)
                SL_large(count_dulicate) = SL(i)
            End If

        Next

        ' Both parameters are ByVal, so this only repoints the local arrays. The caller's arrays
        ' are unchanged.
        bkid = bkid_b
        SL = SL_large

        For i = 0 To bkid.GetUpperBound(0)
            ' Only products with a net outbound quantity are checked.
            If SL(i) < 0 Then
                ' Modes 1 and 3 compare against stock in warehouse CK. Modes 2 and 4 compare
                ' against stock in all warehouses.
                If LOA_Int_xskcbztx = 1 Or LOA_Int_xskcbztx = 3 Then
                    Spkcsl = Get_SP_KCSL(bkid(i), CK)
                End If

                If LOA_Int_xskcbztx = 2 Or LOA_Int_xskcbztx = 4 Then
                    Spkcsl = Get_SP_KCSL(bkid(i), "")
                End If

                If LOA_Int_xskcbz_wsc_sd_no_check = 1 Then
                    ' When this setting is 1, products for which SD_check_sp_wsc_sd_have_flag
                    ' returns True are not checked.
                    If HY_wxxcx.mdl_wxxcx_hy_para.SD_check_sp_wsc_sd_have_flag(bkid(i)) Then Continue For
                End If

                ' Projected stock after the outbound quantity. For example, stock 2 with net -5
                ' gives -3, which is a shortage.
                If Spkcsl + SL(i) < 0 Then

                    If Check_Cj_Flag Then

                        '结果说明,n:商品n在仓库中数量是否<0，大于0则商品n有在仓库中存在.(n的范围为1到10)
                        ReDim SPKC_FKC_CheckResult(10), SPKC_FKC_CheckResult_BKID(10)


                        ' SP_cmp_spcj receives 11-slot result arrays (indices 0 to 10) and the
                        ' projected negative quantity. A result above -1 treats the shortage as
                        ' handled and moves to the next product.
                        If SP_cmp_spcj(bkid(i), CK, SPKC_FKC_CheckResult, SPKC_FKC_CheckResult_BKID, True, Spkcsl + SL(i)) > -1 Then
                            Continue For
                        End If

                    End If

                    Dim sptm As String = "", spmc As String = ""
                    Dim spdw As String = "", jdj As Decimal = 0, djs As Decimal = 0

                    Get_Sp_txm_mc_dw_dj(bkid(i), sptm, spmc, spdw, jdj, djs)

                    ' Modes 1 and 2 let the user accept negative stock: Yes continues with the
                    ' next product and No rejects. Modes 3 and 4 only show a notice and reject.
                    ' Either way the first rejection returns at once, and later products are not
                    ' checked.
                    If LOA_Int_xskcbztx = 1 Or LOA_Int_xskcbztx = 2 Then
                        If MsgBox("条 形 码:   " & sptm & vbCrLf & vbCrLf & "商品名称:  " & spmc & _
                                   vbCrLf & vbCrLf & "商品定价:  " & jdj.ToString(LOA_Str_dj_xsd) & _
                                   vbCrLf & vbCrLf & "仓库库存:  " & Spkcsl.ToString(OC_format_Num) & _
                                   vbCrLf & vbCrLf & "出库数量:  " & (SL(i) * (-1)).ToString(OC_format_Num) & _
                                   vbCrLf & vbCrLf & " 库存数不够，继续将使库存出现负值?", MsgBoxStyle.YesNo, "库存不足") _
                                   = MsgBoxResult.No Then Return False
                    Else
                        MsgBox("库存不足！" & vbCrLf & vbCrLf & "条 形 码:   " & sptm & vbCrLf & vbCrLf & "商品名称:  " & spmc & _
                        vbCrLf & vbCrLf & "商品定价:  " & jdj.ToString(LOA_Str_dj_xsd) & _
                        vbCrLf & vbCrLf & "仓库库存:  " & Spkcsl.ToString(OC_format_Num) & _
                        vbCrLf & vbCrLf & "出库数量:  " & (SL(i) * (-1)).ToString(OC_format_Num))
                        Return False
                    End If
                End If
            End If
        Next
        Return True
    End Function
#End Region

    ''' <summary>
    ''' 删除商品
    ''' </summary>
    Public Function SP_Del(ByVal Spbh() As Long, ByVal Disp_Text() As String) As Boolean
        Dim tablist() As String
        Dim Rs As OleDbDataReader = Nothing


        ' A failed permission check for product deletion stops here before anything is touched.
        If Not MyYgxx.OC_Check_Ygqx("删除商品", True, "") Then Return False

        If Spbh.GetUpperBound(0) = -1 Then
            MsgBox("请先选择一个商品！", MsgBoxStyle.Information)
            Return False
        End If

        ' A single element equal to 0 is treated as nothing selected, just like an empty array.
        If Spbh.GetUpperBound(0) = 0 Then
            If Spbh(0) = 0 Then
                MessageBox.Show("请先选择一个商品！")
                Return False
            End If
        End If

        Try
            For r As Integer = 0 To Spbh.GetUpperBound(0)
                ' Any warehouse row with a nonzero quantity, positive or negative, blocks
                ' deletion. Products earlier in the array have already been deleted when this
                ' returns False.
                SqlStr = "select [数量] from [book仓库] where [bkid]=" & Spbh(r) & " and [数量]<>0"
                CNmain.RunSql(SqlStr.ToString, Rs)
                If Rs.HasRows Then
                    MsgBox("商品:【" & Disp_Text(r) & "】 在仓库里还有库存，不能删除！" _
                           & vbCrLf + vbCrLf + "注:如果只是不想显示出来，可以双击此商品，并将【停用商品】打上勾")
                    Return False
                End If


                ' The table list starts at index 1 and uses the shared counter N, which is reset
                ' for each product. Nine tables are listed, and each is cleared of rows with this
                ' bkid.
                ReDim tablist(100)
                N = 0
                N = N + 1
                tablist(N) = "book仓库"
                N = N + 1
                tablist(N) = "bookinfo"
                N = N + 1
                tablist(N) = "book进货折扣"
                N = N + 1
                tablist(N) = "book批发折扣"

                N = N + 1
                tablist(N) = "分店价格表"

                N = N + 1
                tablist(N) = "book图片"

                N = N + 1
                tablist(N) = "单据"

                N = N + 1
                tablist(N) = "常用类"

                N = N + 1
                tablist(N) = "库位表"

                For J As Integer = 1 To N
                    SqlStr = "delete * from  [" & tablist(J) & "]  where [bkid]=" & Spbh(r) & ""
                    CNmain.RunSql(SqlStr.ToString)
                Next

                ' One log entry is written per deleted product, under the current operator's
                ' number.
                Sysrec_Add(Now, OC_Curr_Gh, "删除商品:" & Spbh(r).ToString)
            Next
            Return True
        Catch ex As Exception
            MsgBox("删除商品出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    ''' <summary>
    ''' 该函数用于检查datagridview表格的所有行是否有Bkid,若有则判断bkid对应的商品的存在性
    ''' </summary>
    Public Function check_dgv_bkid_exist(ByVal dgv As DataGridView, ByVal prompt_flag As Boolean) As Boolean
        Dim dgv_spbh As Long

        Try
            ' With no grid, no bkid column or no data source there is nothing to check, and the
            ' grid is accepted.
            If IsNothing(dgv) Then Return True
            If Not Check_DGV_ColName_Exist_Flag(dgv, "bkid") Then Return True
            If dgv.DataSource Is Nothing Then Return True

            For r As Integer = 0 To dgv.Rows.Count - 1
                ' Stops at the first row whose bkid is not found in [bookinfo]. The row number in
                ' the prompt is 1-based.
                dgv_spbh = OC_DbFiledVal_Ret_LongVal(dgv.Rows(r).Cells("bkid").Value)
                If Not Me.is_Exist_bkid(dgv_spbh) Then
                    If prompt_flag Then MessageBox.Show("表格第 " & (r + 1).ToString & " 行的商品不存在,请检查是否已被删除." & vbCrLf & vbCrLf & _
                                                        "您需要将表格中这一行删除才可以继续操作!")
                    Return False
                End If
            Next

            Return True
        Catch ex As Exception
            MessageBox.Show("检查商品是否存在失败:" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 检查一个bkid是否存在
    ''' </summary>
    Public Function is_Exist_bkid(ByVal Bkid As Long) As Boolean
        Dim Rs As OleDbDataReader = Nothing
        Try
            SqlStr = "select bkid from [bookinfo] where bkid=" & Bkid
            CNmain.RunSql(SqlStr.ToString, Rs)

            ' Existence is decided by HasRows alone, with no Read, so the column value is never
            ' used.
            If Not Rs.HasRows Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox("检测商品是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    ''' <summary>
    ''' Exact match on product name, with the quote-doubling applied to the text. Case handling
    ''' depends on the database, not on Option Compare Text.
    ''' </summary>
    Public Function is_Exist_Spmc(ByVal Spmc As String) As Boolean
        Dim Rs As OleDbDataReader = Nothing
        Try
            SqlStr = "select bkid from [bookinfo] where [品名]='" & Replace(Spmc, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, Rs)

            If Not Rs.HasRows Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox("检测品名是否存在:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    Public Function Get_Max_Bkid() As Long
        Dim Rs As OleDbDataReader = Nothing
        Try
            ' MAX with no GROUP BY returns one row even on an empty table (holding NULL). In that
            ' case HasRows is true, and the result is whatever OC_DbFiledVal_Ret_LongVal gives for
            ' that value.
            SqlStr = "select max(bkid) as maxbkid from [bookinfo] "
            CNmain.RunSql(SqlStr.ToString, Rs)
            If Not Rs.HasRows Then
                Return 0
            Else
                Rs.Read()
                Return OC_DbFiledVal_Ret_LongVal(Rs("maxbkid"))
            End If
        Catch ex As Exception
            MsgBox("得到最大的bkid直接失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    ''' <summary>
    ''' 返回 条形码 相同的书的bkid
    ''' </summary>
    Function Get_Samp_Bk_Ret_Bkid_From_txm(ByVal txm As String) As Long
        ' Returns the bkid of the first row read with this barcode, or 0 when none matches.
        ' Callers elsewhere in this class also treat 0 as no product.
        Dim Rs As OleDbDataReader = Nothing
        Try
            SqlStr = "select bkid from [bookinfo] where  条形码='" & Replace(txm, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, Rs)

            If Not Rs.HasRows Then
                Return 0
            Else
                Rs.Read()
                ' Rs("bkid") is an Object and is converted implicitly to Long on return.
                Return Rs("bkid")
            End If
        Catch ex As Exception
            MsgBox("检查 条形码 相同的书:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    Function Get_Samp_Bk_Ret_Bkid_From_txmdj(ByVal txm As String, ByVal Dj As Decimal) As Long
        Dim Rs As OleDbDataReader = Nothing
        Try
            ' Matches when both barcode and price are equal. Dj is turned into text by plain
            ' concatenation, so the number is written in the current culture's format.
            SqlStr = "select bkid from [bookinfo] where  条形码='" & Replace(txm, "'", "''") & "' and 单价=" & Dj
            CNmain.RunSql(SqlStr.ToString, Rs)

            If Not Rs.HasRows Then
                Return 0
            Else
                Rs.Read()
                Return Rs("bkid")
            End If
        Catch ex As Exception
            MsgBox("检查 条形码  单价  都相同的书:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    Function Get_Samp_Bk_Ret_Bkid_From_txmspmc(ByVal txm As String, ByVal Spmc As String) As Long
        Dim Rs As OleDbDataReader = Nothing
        Try
            ' Matches when both product name and barcode are equal. Price is not part of this
            ' query.
            SqlStr = "select bkid from [bookinfo] where [品名]='" & Replace(Spmc, "'", "''") & "' and 条形码='" & Replace(txm, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, Rs)

            If Not Rs.HasRows Then
                Return 0
            Else
                Rs.Read()
                Return Rs("bkid")
            End If
        Catch ex As Exception
            MsgBox("检查 条形码 品名 单价  都相同的书:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function

    Function Get_Samp_Bk_Ret_Bkid_From_txmspmcdj(ByVal txm As String, ByVal Spmc As String, ByVal Dj As Decimal) As Long
        Dim Rs As OleDbDataReader = Nothing
        Try
            ' Matches only when name, barcode and price are all equal. If more than one row
            ' matches, the first row read is returned.
            SqlStr = "select bkid from [bookinfo] where [品名]='" & Replace(Spmc, "'", "''") & "' and 条形码='" & Replace(txm, "'", "''") & "' and 单价=" & Dj
            CNmain.RunSql(SqlStr.ToString, Rs)

            If Not Rs.HasRows Then
                Return 0
            Else
                Rs.Read()
                Return Rs("bkid")
            End If
        Catch ex As Exception
            MsgBox("检查 条形码 品名 单价  都相同的书:操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            If Not IsNothing(Rs) Then Rs.Close()
        End Try
    End Function


End Class
