' Merges several wholesale documents into this form's grid so they can be printed together, and
' checks edits to quantity, discount and discounted price typed into that grid. Load_Dj_HB reads
' each document's header and fills the form's header controls from the first one. It then adds one
' summary row per document to Dt and appends that document's detail lines through Add_row. The
' click handler opens stock-location views and toggles the selection box. CellValidating
' recomputes a row's amounts and passes the pre-edit values to JE_Row_Chg. Text compare mode makes
' string comparisons here, such as the warehouse and return-flag checks, case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.Mdl_填充
Imports WindowsApplication1.Mdl_打印
Imports WindowsApplication1.Mdl_读系统表
Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every listed document and its lines were loaded. It returns False
    ''' when nothing was selected, when any document number is missing, or when an exception occurs.
    ''' Dj_Type picks the header and detail tables, and only Pf_zsd and Pf_ydd pick a header table.
    ''' </summary>
    Function Load_Dj_HB(ByVal Djbh() As String, ByVal Dj_Type As String) As Boolean
        If Djbh Is Nothing Then
            MessageBox.Show("您没有选择合并打印的单据！")
            Return False
        End If

        ' The temp-file flag is held at 0 while loading. The Finally block sets it back from the
        ' system parameter: 0 if that reads "0", otherwise 1.
        LOC_Int_pfjh_tempfile = 0
        ' Cur_Dj_Type is set to Pf_zsd whatever Dj_Type was passed.
        Cur_Dj_Type = YwDj_Type.Pf_zsd
        Me.Cursor = Cursors.WaitCursor
        ' R_Val is shared by all detail lines of all documents, and each field is overwritten
        ' before each Add_row call.
        Dim R_Val As New _Ret_Input_Val
        Dim dbr As OleDbDataReader = Nothing
        Dim dbr_main As OleDbDataReader = Nothing
        Try
            ' The header reader is closed and reused for every document number in order.
            For n = 0 To Djbh.GetUpperBound(0)
                SqlStr = New Text.StringBuilder
                SqlStr.Append("select * from ")
                Select Case Dj_Type
                    Case YwDj_Type.Pf_zsd
                        SqlStr.Append(" [批发总表] ")
                    Case YwDj_Type.Pf_ydd
                        SqlStr.Append(" [批发待审核单总表] ")
                End Select
                ' Single quotes are doubled inside the literal, so a number like A'1 is sent as
                ' A''1.
                SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh(n), "'", "''")).Append("'")
                If Not IsNothing(dbr_main) Then dbr_main.Close()
                CNmain.RunSql(SqlStr.ToString, dbr_main)
                ' A missing document stops the whole merge. Rows already added for earlier
                ' documents stay in Dt, and the Finally block still restores the cursor and locks
                ' the form.
                If Not dbr_main.HasRows Then
                    Me.Cursor = Cursors.Default

                    MsgBox("单据编号:" & Djbh(n) & " 不存在，读取单据失败！")
                    Return False
                End If
                dbr_main.Read()


                ' Customer, warehouse, staff number and store come only from the first document.
                ' Fields that belong to a single document, such as the document number, are
                ' cleared, and the date is set to now.
                If n = 0 Then
                    Uc_kh1.SetBh(dbr_main("客户编号"))
                    Fill_CMB_NOSampVal(cmbck, dbr_main("仓库"))
                    cmbck.Text = dbr_main("仓库")
                    txtpc.Text = ""
                    cmbdjbz.Text = ""
                    cmbchfs.Text = ""
                    cmbjsfs.Text = ""
                    DTPrq.Value = Now
                    dtpskqx.Text = ""
                    Txtdjbh.Text = ""
                    Txtkhlsh.Text = ""
                    txtdrlsh.Text = ""
                    txtgh.Text = dbr_main("工号")
                    txtStoreName.Text = dbr_main("门店名称")
                    txtjqbh.Text = ""
                    ' Sou_djbh takes the just-cleared document number, so the merged view has no
                    ' source number.
                    Sou_djbh = Txtdjbh.Text
                    Sou_Dj_Type = Dj_Type
                    cmbJgType.Text = ""
                End If

                ' Any value other than "销售" marks the document as a return, and this flag later
                ' negates its line quantities.
                TH_Flag = IIf(dbr_main("退货") = "销售", False, True)

                ' The summary row reuses grid columns. 品名 holds a label plus the document number,
                ' 条形码 holds the document date, and the amounts are the header totals.
                Dim RowVal1 As DataRow = Dt.NewRow()

                ' 序号 counts the grid rows present before this row is added, so summary and detail
                ' rows share one sequence.
                RowVal1("序号") = DGV.Rows.Count + 1
                RowVal1("bkid") = 0
                ' Documents whose business type is Pf_cjtzd are labelled as refunds whatever their
                ' return flag says.
                If dbr_main("业务类型").ToString = YwDj_Type.Pf_cjtzd Then
                    RowVal1("品名") = "退款单:" & Djbh(n)
                Else
                    RowVal1("品名") = IIf(TH_Flag = False, "批销单:", "退货单:") & Djbh(n)
                End If

                RowVal1("条形码") = CDate(dbr_main("日期")).ToString(OC_format_Date)
                RowVal1("数量") = dbr_main("合计数量")
                RowVal1("码洋") = dbr_main("合计码洋")
                RowVal1("实洋") = dbr_main("合计实洋")
                RowVal1("提成金额") = dbr_main("合计提成金额")

                Dt.Rows.Add(RowVal1)

                ' The grid is rebound on every pass so that the row Add_row appends lands after
                ' this summary row.
                DGV.DataSource = Dt

                '显示明细*****************************************************************************************************

                Dim Sqlstr1 As String = ""
                ' Detail columns get a dj prefix so they cannot clash with same-named columns from
                ' bookinfo.*. The left join keeps lines whose bkid has no bookinfo record.
                Sqlstr1 = "select dj.单据编号,dj.bkid as djbkid,dj.id as djid,dj.数量 as dj数量,dj.单价 as dj单价,dj.折扣 as dj折扣,dj.备注 as dj备注,dj.包号 as dj包号,dj.提货数量 as dj提货数量,dj.提货日期 as dj提货日期 "
                Sqlstr1 &= " , bookinfo.*"
                Sqlstr1 &= " from "
                Select Case Dj_Type
                    Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                        Sqlstr1 &= " [批发明细表] "
                    Case YwDj_Type.Pf_ydd
                        Sqlstr1 &= " [批发待审核单明细表] "
                End Select

                Sqlstr1 &= " as dj left join bookinfo on dj.bkid=bookinfo.bkid "

                Sqlstr1 &= " where dj.单据编号 = '" & Replace(Djbh(n), "'", "''") & "'  "

                Dim Is_Add_Ck As Boolean = False '是否在查询中添加了仓库选项，显示指定仓库的库存

                ' With a specific warehouse chosen, the lines are wrapped in a query to add that
                ' warehouse's stock. Lines without a stock record in that warehouse are kept with
                ' an empty stock value.
                If cmbck.Text <> "" And cmbck.Text <> "所有仓库" Then
                    Is_Add_Ck = True
                    ' The detail query is wrapped so a warehouse's stock can be added, and inside
                    ' the wrapper dj.id is only reachable as djid, which is why the ORDER BY
                    ' changes.
                    Sqlstr1 = "select dj.* , ck.数量 as 当前仓库库存 from (" & Sqlstr1 & ") as dj left join (select * from book仓库 where 仓库='" & Replace(cmbck.Text, "'", "''") & "') as ck on  dj.bkid=ck.bkid "
                    Sqlstr1 &= " order by dj.djid"
                Else
                    Sqlstr1 &= " order by dj.id"
                End If

                If Not IsNothing(dbr) Then dbr.Close()
                CNmain.RunSql(Sqlstr1, dbr)

                Do While dbr.Read

                    ' Fields are read through their dj aliases, because bookinfo.* may bring its
                    ' own bkid and quantity-like columns.
                    R_Val.Bkid = dbr("djbkid")
                    R_Val.sl = dbr("dj数量")
                    R_Val.Dj = dbr("dj单价")
                    R_Val.Zk = dbr("dj折扣")
                    R_Val.Bz = dbr("dj备注")
                    R_Val.Bzbh = dbr("dj包号").ToString
                    ' The pick-up quantity and date go through conversion helpers, while the other
                    ' fields are assigned directly from the reader.
                    R_Val.thsl = OC_DbFiledVal_Ret_DecimalVal(dbr("dj提货数量"))
                    R_Val.thsjrq = OC_DbFiledVal_Ret_StrVal(dbr("dj提货日期"))

                    If TH_Flag Then
                        ' A return line of 5 becomes -5, so merged amounts net against sales.
                        R_Val.sl = R_Val.sl * -1
                    End If
                    Add_row(dbr, R_Val, True, False, False)
                    ' Add_row appends to the end of the grid, so the last row is the line just
                    ' added and receives the detail record id.
                    DGV.Rows(DGV.Rows.Count - 1).Cells("批发id").Value = dbr("djid")

                Loop

            Next
            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical) : Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(dbr_main) Then dbr_main.Close()
            If Not IsNothing(dbr) Then dbr.Close()
            Lock_All()
            ' Lock_All and the flag restore run on success and on failure alike.
            LOC_Int_pfjh_tempfile = IIf(Read_gsxx_simp_para("批发进货创建临时文件") = "0", 0, 1)
        End Try

    End Function


    ''' <summary>
    ''' Clicks on header cells (index -1) are ignored. The location column opens the current row's
    ''' stock locations, and the 库位 column does so only while the form is visible.
    ''' </summary>
    Private Sub DGV_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex < 0 Then Exit Sub

        If DGV.Columns("存放库位").Index = e.ColumnIndex Then

            look_kw()

        End If

        If DGV.Columns("库位").Index = e.ColumnIndex Then
            Dim kw_bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)
            If Me.Visible = True Then
                Call class_kw.disp_doc_kw(kw_bkid)
            End If

        End If

        If DGV.Columns(e.ColumnIndex).Name = "选取" Then
            ' An empty checkbox cell becomes checked; a filled one is inverted.
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not (DGV.Rows(e.RowIndex).Cells("选取").Value)
            End If
        End If
    End Sub


    Private Sub look_kw()

        ' The row is taken from CurrentRow rather than from a clicked index.
        Dim kw_bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value)

        Call class_kw.disp_doc_kw(kw_bkid)

    End Sub

    ''' <summary>
    ''' Validates numeric edits before they are committed. Setting e.Cancel keeps the user in the
    ''' cell. Accepted edits write the new values and then recompute the row's amounts. Nothing
    ''' happens while the grid is read-only.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        '验证数量,单价
        If DGV.ReadOnly Then Exit Sub

        Dim NewZk, DjCbj As Decimal
        Dim SL_New As Decimal
        Dim ZHJ_New As Decimal

        Dim curr_rowid As Integer = e.RowIndex

        ' bkid comes from the current cell's row and is used for the minimum-discount lookups.
        Dim bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.Rows(DGV.CurrentCell.RowIndex).Cells("bkid").Value)

        Select Case DGV.Columns(e.ColumnIndex).Name.ToString
            Case "数量", "折扣", "折后价"
                Try
                    ' Text that is not numeric is rejected before any cell is touched.
                    If Not IsNumeric(e.FormattedValue.ToString) Then
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    Dim Tem_je_Ticheng As Decimal = 0
                    Dim Tem_je_Mayang As Decimal = 0
                    Dim Tem_je_Shiyang As Decimal = 0

                    Dim Tem_Zhekou_Org As Decimal = 0
                    Dim Tem_je_Zhehoujia_Org As Decimal = 0

                    Dim Tem_Sl As Decimal = 0

                    Dim Tem_Zhekou As Decimal = 0


                    Dim Tem_je_Zhehoujia As Decimal = 0

                    ' Pre-edit amounts and quantity are captured here so JE_Row_Chg can apply the
                    ' difference after recomputation.
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("提成金额").Value) Then Tem_je_Ticheng = CDec(DGV.Rows(e.RowIndex).Cells("提成金额").Value)
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("码洋").Value) Then Tem_je_Mayang = CDec(DGV.Rows(e.RowIndex).Cells("码洋").Value)
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("实洋").Value) Then Tem_je_Shiyang = CDec(DGV.Rows(e.RowIndex).Cells("实洋").Value)

                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("数量").Value) Then Tem_Sl = CDec(DGV.Rows(e.RowIndex).Cells("数量").Value)

                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("折扣").Value) Then Tem_Zhekou_Org = CDec(DGV.Rows(e.RowIndex).Cells("折扣").Value)
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("折后价").Value) Then Tem_je_Zhehoujia_Org = CDec(DGV.Rows(e.RowIndex).Cells("折后价").Value)

                    Select Case DGV.Columns(e.ColumnIndex).Name.ToString
                        Case "数量"
                            ' Quantities above OC_Max_Val are rejected. An unchanged quantity
                            ' exits without logging or recomputing.
                            If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                                MsgBox("您录入的数值过大，请检查！")
                                e.Cancel = True
                                Exit Sub
                            End If

                            If CDec(e.FormattedValue.ToString) = Tem_Sl Then Exit Sub
                            ' The new value is written now because the recomputation below reads
                            ' it back from the cell.
                            DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
                            Call Sysrec_Add(Now, OC_Curr_Gh, "批发销售-更改数量-品名:" & DGV.Rows(e.RowIndex).Cells("品名").Value.ToString & ",原数量:" & Tem_Sl.ToString(Mdl_全局变量.LOA_Str_dj_xsd) & ",新数量:" & CDec(e.FormattedValue.ToString).ToString)

                        Case "折扣"
                            NewZk = CDec(e.FormattedValue.ToString)
                            ' The discount is rounded to the discount format before comparing, so
                            ' an entry that rounds to the current discount changes nothing.
                            NewZk = OC_DbFiledVal_Ret_DecimalVal(NewZk.ToString(OC_format_ZK_Xsd))
                            If NewZk = Tem_Zhekou_Org Then Exit Sub
                            If Check_Zk_validate_Flag(NewZk) = False Then e.Cancel = True : Exit Sub

                            ' The minimum wholesale discount is read per product. For example,
                            ' with a minimum of 0.6, an entry of 0.55 is rejected.
                            Dim MinZk As Decimal = CDec(Sp.SP_Read_Val(bkid, "最低批发折扣"))
                            If NewZk < MinZk Then
                                MessageBox.Show("你录入的折扣低于档案中设定的最低批发折扣【" & MinZk.ToString(Mdl_全局变量.OC_format_ZK_Xsd) & "】 ,请检查!")
                                e.Cancel = True
                                Exit Sub
                            End If

                            DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = NewZk
                            ' Example: discount 0.75 with unit price 40 gives a discounted price
                            ' of 30, rounded to the price format.
                            Tem_je_Zhehoujia = NewZk * DGV.Rows(e.RowIndex).Cells("单价").Value
                            Tem_je_Zhehoujia = OC_DbFiledVal_Ret_DecimalVal(Tem_je_Zhehoujia.ToString(Mdl_全局变量.LOA_Str_dj_xsd))
                            DGV.Rows(e.RowIndex).Cells("折后价").Value = Tem_je_Zhehoujia

                            Call Sysrec_Add(Now, OC_Curr_Gh, "批发销售-商品打折-品名:" & DGV.Rows(e.RowIndex).Cells("品名").Value.ToString & ",原折扣:" & Tem_Zhekou_Org.ToString(Mdl_全局变量.LOA_Str_dj_xsd) & ",新折扣:" & NewZk.ToString)

                        Case "折后价"
                            If CDec(e.FormattedValue.ToString) = Tem_je_Zhehoujia_Org Then Exit Sub
                            Dim TemZhehoujia As Decimal
                            TemZhehoujia = CDec(e.FormattedValue.ToString)
                            Dim Tem_dj As Decimal = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("单价").FormattedValue)
                            Dim Tem_Zhekou_New As Decimal = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("折扣").FormattedValue)
                            ' Example: unit price 40 with a maximum factor of 1.2 allows at most
                            ' 48.
                            Dim Tem_Max As Decimal = Tem_dj * LOA_Sng_Zk_Max_Val
                            If TemZhehoujia > Tem_Max Then
                                MsgBox("您录入的数值过大，超出了允许的最大的折扣*单价(" & (Mdl_全局变量.LOA_Sng_Zk_Max_Val * Tem_dj).ToString(Mdl_全局变量.LOA_Str_dj_xsd) & ") 的值！" & vbNewLine & vbNewLine & "注:可以在系统设置--其它业务:设置折扣允许的最大值!")
                                e.Cancel = True
                                Exit Sub
                            End If

                            ' With a zero unit price no discount can be derived, so the price is
                            ' forced to 0 and the discount keeps its grid value.
                            If Tem_dj = 0 Then
                                TemZhehoujia = 0
                            Else
                                ' The discount is derived back from the price, for example 30 / 40
                                ' = 0.75.
                                Tem_Zhekou_New = TemZhehoujia / Tem_dj
                            End If

                            TemZhehoujia = OC_DbFiledVal_Ret_DecimalVal(TemZhehoujia.ToString(LOA_Str_dj_xsd))
                            Tem_Zhekou_New = OC_DbFiledVal_Ret_DecimalVal(Tem_Zhekou_New.ToString(OC_format_ZK_Xsd))

                            ' The derived discount faces the same minimum-discount rule as a typed
                            ' one.
                            Dim MinZk As Decimal = CDec(Sp.SP_Read_Val(bkid, "最低批发折扣"))
                            If Tem_Zhekou_New < MinZk Then
                                MessageBox.Show("你录入的折扣低于档案中设定的最低批发折扣【" & MinZk.ToString(Mdl_全局变量.OC_format_ZK_Xsd) & "】 ,请检查!")
                                e.Cancel = True
                                Exit Sub
                            End If

                            DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = TemZhehoujia
                            DGV.Rows(e.RowIndex).Cells("折扣").Value = Tem_Zhekou_New
                            Call Sysrec_Add(Now, OC_Curr_Gh, "批发销售-商品打折-品名:" & DGV.Rows(e.RowIndex).Cells("品名").Value.ToString & ",原折扣:" & Tem_Zhekou_Org.ToString(Mdl_全局变量.LOA_Str_dj_xsd) & ",新折扣:" & Tem_Zhekou_New.ToString)
                    End Select

                    ' All three edited columns end here, and the amounts are rebuilt from the
                    ' cells as they now stand.
                    Tem_Zhekou = CDec(DGV.Rows(e.RowIndex).Cells("折扣").Value)
                    DjCbj = CDec(DGV.Rows(e.RowIndex).Cells("单价").Value)

                    SL_New = CDec(DGV.Rows(e.RowIndex).Cells("数量").Value)
                    ZHJ_New = CDec(DGV.Rows(e.RowIndex).Cells("折后价").Value)

                    ' 码洋 is quantity times unit price, for example 10 × 40 = 400. 实洋 comes from
                    ' CMP_sp_row_je using the discount, and commission is 实洋 times the row's
                    ' commission rate.
                    DGV.Rows(e.RowIndex).Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal((SL_New * DjCbj).ToString(LOA_Str_dj_xsd))
                    DGV.Rows(e.RowIndex).Cells("实洋").Value = CMP_sp_row_je(SL_New, DjCbj, Tem_Zhekou).ToString(LOA_Str_dj_xsd)
                    DGV.Rows(e.RowIndex).Cells("提成金额").Value = DGV.Rows(e.RowIndex).Cells("实洋").Value * OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("提成点数").Value)

                    ' Mode 3 with the old quantity and amounts lets JE_Row_Chg adjust the totals
                    ' by the change this edit made.
                    JE_Row_Chg(3, DGV.Rows(e.RowIndex), Tem_Sl, Tem_je_Shiyang, Tem_je_Mayang, Tem_je_Ticheng)

                    Check_DjLowCbj_Color(e.RowIndex)
                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information) : Exit Sub
                End Try

            Case "备注", "包号"
                ' Remark and package-number edits are stored as text without checks.
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
        End Select

    End Sub

End Class
