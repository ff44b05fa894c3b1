' Builds and maintains the line grid of a warehouse-transfer form, with rows coming from import
' arrays, from a stored transfer document or from a temporary save. Each row goes through Add_row,
' which looks the product up, fills a new DataTable row and rebinds the table to DGV. Quantity
' changes made here, whether by a new row, by Add_SL or by a cell edit, end in JE_Row_Chg.
' JE_Row_Chg shifts the running total labels by the row's difference and mirrors the row into the
' temporary-save store keyed by TempSave_Djbh_Rq. The loaders fill the header controls from the
' first record before adding rows, and Load_Dj may lock the form afterwards. Option Compare Text
' makes string comparisons here, such as Select Case on column names, compare as text rather than
' binary.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal

Partial Public Class frmkczc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the import arrays from index 0 through IN_Rec_num inclusive, so IN_Rec_num is the last
    ''' index rather than a count. It stops at the first item Add_row refuses and returns False,
    ''' leaving rows already added in place. Load_Dj_Flag is False, so each item goes through the
    ''' duplicate check unless the 新增一行 menu item is checked.
    ''' </summary>
    Public Function IN_Add_SP() As Boolean
        Dim _Ret_Field As Mdl_全局变量._Ret_Input_Val
        _Ret_Field = New Mdl_全局变量._Ret_Input_Val

        For Cou As Integer = 0 To Mdl_导入数据.IN_Rec_num
            _Ret_Field.Bkid = Mdl_导入数据.IN_bkid(Cou)
            _Ret_Field.sl = Mdl_导入数据.IN_SL(Cou)
            _Ret_Field.Bz = ""
            If Add_row(_Ret_Field, False, False) = False Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Raises the quantity of grid row r by Add_SL and recomputes 码洋 as quantity × 单价 and 实洋 as
    ''' quantity × 成本单价. Each amount is then replaced by the decimal read back from its formatted
    ''' text, so the stored value matches the displayed rounding. The old quantity and amounts are
    ''' captured first because JE_Row_Chg mode 3 subtracts them from the totals; e.g. quantity 2 at
    ''' 单价 10 raised by 3 turns 码洋 20 into 50.
    ''' </summary>
    Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
        Dim old_sl As Decimal
        Dim dblMY As Decimal
        Dim dblSY As Decimal

        old_sl = DGV.Rows(r).Cells("数量").Value

        dblMY = DGV.Rows(r).Cells("码洋").Value '行码洋
        dblSY = DGV.Rows(r).Cells("实洋").Value '行实洋

        DGV.Rows(r).Cells("数量").Value = DGV.Rows(r).Cells("数量").Value + Add_SL '行数量

        DGV.Rows(r).Cells("码洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("单价").Value '行码洋
        DGV.Rows(r).Cells("实洋").Value = DGV.Rows(r).Cells("数量").Value * DGV.Rows(r).Cells("成本单价").Value
        DGV.Rows(r).Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("码洋").FormattedValue)
        DGV.Rows(r).Cells("实洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(r).Cells("实洋").FormattedValue)
        JE_Row_Chg(3, DGV.Rows(r), old_sl, dblMY, dblSY)
    End Sub
    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        Dim BksL_id As Long
        If e.ColumnIndex = -1 Then Exit Sub '标题
        If e.RowIndex = -1 Then Exit Sub  '合计行

        BksL_id = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)
        ' Clicking the 选取 column toggles the check; a DBNull cell counts as unchecked and becomes
        ' True.
        If DGV.Columns(e.ColumnIndex).Name = "选取" Then
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
            End If
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Returns True when a row was added, or when Check_samp_sp answers 1 or 2, which accepts the
    ''' item without a new row. Returns False for a zero Bkid, an unknown product, answer 4, a
    ''' failed ZCD_Get_sl lookup or any exception, which is shown in a message box. The Finally
    ''' block restores the cursor and closes the reader on every return path inside Try.
    ''' </summary>
    Private Function Add_row(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val, ByVal Load_Dj_Flag As Boolean, ByVal Copy_Flag As Boolean) As Boolean
        If Add_Row_Field.Bkid = 0 Then Return False
        Me.Cursor = Cursors.WaitCursor
        Dim Sp As Class_SP = New Class_SP
        Dim rd As System.Data.OleDb.OleDbDataReader
        Dim Rdr As System.Data.DataRow
        rd = Nothing

        Try
            CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, cmbckout.Text, ""), rd)
            If rd.HasRows = False Then
                If IsNothing(rd) = False Then rd.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If

            ' The duplicate check is skipped while loading a document, so every stored line
            ' becomes its own row, and also when 新增一行 is checked; answers other than 1, 2 and 4
            ' fall through to adding a row.
            If Not (Load_Dj_Flag Or UC_input_key1.新增一行ToolStripMenuItem.Checked) Then
                Select Case Check_samp_sp(Add_Row_Field)
                    Case 1, 2 '不操作 返回成功
                        Return True
                    Case 4 '不允许增加,返回失败,直接退出增加记录.
                        Return False
                End Select
            End If
            rd.Read()
            Rdr = Dt.NewRow()
            ' The sequence number passed is Dt.Rows.Count + 1, so rows are numbered from 1 in
            ' insertion order; JE_Row_Chg uses 序号 as the temporary-save row key.
            filed_SP_DR_ADD(Rdr, rd, Dt.Rows.Count + 1, cmbckout.Text, False, True)
            ' New rows start unselected with empty receive and reject data; only an opened,
            ' non-copied document overwrites these below.
            Rdr("选取") = False
            Rdr("接收数量") = 0
            Rdr("接收时间") = ""
            Rdr("接收备注") = ""
            Rdr("拒收数量") = 0
            Rdr("拒收时间") = ""
            Rdr("拒收原因") = ""
            Rdr("接收拒收工号") = ""
            ' When loading, the cost price comes from the caller instead of the product lookup. A
            ' copy keeps the blank receive/reject fields, while an opened document reads them by
            ' Txtdjbh's number and this Bkid.
            If Load_Dj_Flag = True Then
                Rdr("成本单价") = Add_Row_Field.Dj
                If Copy_Flag = False Then
                    Dim Zc_rec_nojs As Mdl_全局变量._Zc_rec_nojs
                    Zc_rec_nojs = New Mdl_全局变量._Zc_rec_nojs
                    If ZCD_Get_sl(Txtdjbh.Text, Add_Row_Field.Bkid, Zc_rec_nojs) = False Then Return False
                    Rdr("接收数量") = Zc_rec_nojs.recsl
                    Rdr("接收时间") = Zc_rec_nojs.recsj_text
                    Rdr("接收备注") = Zc_rec_nojs.recbz
                    Rdr("拒收数量") = Zc_rec_nojs.nojssl
                    Rdr("拒收时间") = Zc_rec_nojs.nojssj_text
                    Rdr("拒收原因") = Zc_rec_nojs.nojsbz
                    Rdr("接收拒收工号") = Zc_rec_nojs.RecNojs_Gh
                End If
            End If
            Rdr("数量") = Add_Row_Field.sl
            ' Amounts use the row's 单价 and 成本单价 after the override above, e.g. quantity 4, 单价 12.5
            ' and 成本单价 8 give 码洋 50 and 实洋 32.
            Rdr("码洋") = Rdr("单价") * Rdr("数量")
            Rdr("实洋") = Rdr("成本单价") * Rdr("数量")
            Rdr("备注") = Add_Row_Field.Bz
            ' Stock on hand is fetched for the product id read back from the lookup, once for the
            ' out-warehouse combo's text and once for the in-warehouse combo's.
            Rdr("转出仓库库存") = Sp.Get_SP_KCSL(rd("bkid"), cmbckout.Text)
            Rdr("转入仓库库存") = Sp.Get_SP_KCSL(rd("bkid"), cmbckin.Text)
            Dt.Rows.Add(Rdr)
            ' Rebinding after the add leaves the new row last in the grid, which the JE_Row_Chg
            ' call and the current-cell move below rely on.
            DGV.DataSource = Dt
            ' Mode 1 adds the row to the totals and the temporary save; the zero old-values are
            ' not used in that mode.
            JE_Row_Chg(1, DGV.Rows(DGV.Rows.Count - 1), 0, 0, 0)
            If DGV.RowCount > 0 Then
                DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            End If
            Return True

        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(rd) = False Then rd.Close()
        End Try
    End Function
    ''' <summary>
    ''' Validates an edit before it is committed; setting e.Cancel keeps the user in the cell. A
    ''' read-only grid skips all checks.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then Exit Sub
        Dim r As Integer
        r = e.RowIndex
        Dim ColumnName As String
        ColumnName = DGV.Columns.Item(e.ColumnIndex).Name.ToString()
        Select Case ColumnName
            Case "数量"
                Try
                    If IsNumeric(e.FormattedValue.ToString()) = False Then
                        e.Cancel = True
                        MsgBox("要求录入数字！", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    ' Non-numeric stored values count as 0 here; these pre-edit figures are what
                    ' JE_Row_Chg subtracts so the totals change only by the difference.
                    Dim dblMY As Decimal = 0 '本行码洋
                    Dim dblSY As Decimal = 0  '本行实洋
                    Dim dblSL As Decimal = 0 '本行数量

                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("码洋").Value) Then dblMY = DGV.Rows(e.RowIndex).Cells("码洋").Value
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("实洋").Value) Then dblSY = DGV.Rows(e.RowIndex).Cells("实洋").Value
                    If IsNumeric(DGV.Rows(e.RowIndex).Cells("数量").Value) Then dblSL = DGV.Rows(e.RowIndex).Cells("数量").Value
                    Dim dblCBDJ As Decimal
                    Dim dblNow_SL As Decimal

                    ' Values above OC_Max_Val are refused; an accepted value is written into the
                    ' cell and the amounts are recomputed the same way as in Add_SL.
                    If CDec(e.FormattedValue.ToString()) > OC_Max_Val Then
                        MsgBox("您录入的数值过大，请检查！")
                        e.Cancel = True
                        Exit Sub
                    End If
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString())
                    dblCBDJ = DGV.Rows(e.RowIndex).Cells("成本单价").Value '成本单价
                    dblNow_SL = DGV.Rows(e.RowIndex).Cells("数量").Value '数量

                    DGV.Rows(e.RowIndex).Cells("码洋").Value = dblNow_SL * DGV.Rows(e.RowIndex).Cells("单价").Value '行码洋
                    DGV.Rows(e.RowIndex).Cells("实洋").Value = dblNow_SL * dblCBDJ
                    DGV.Rows(e.RowIndex).Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("码洋").FormattedValue)
                    DGV.Rows(e.RowIndex).Cells("实洋").Value = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("实洋").FormattedValue)
                    JE_Row_Chg(3, DGV.Rows(e.RowIndex), dblSL, dblMY, dblSY)
                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                End Try
            ' Remarks are accepted as typed with no check.
            Case "备注"
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString()
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from a temporary save whose 生成日期 equals Djbh, read through CNsys; single
    ''' quotes are doubled before the key goes into the SQL literal. The header takes the saved
    ''' out-warehouse only if the combo offers it, plus the current employee and store, and the
    ''' document is marked not void. Each line's cost price is looked up fresh through
    ''' SP.Get_Sp_CBDj rather than read from the save. Add_row's result is not checked, so a line
    ''' that fails to add is skipped while loading continues.
    ''' </summary>
    Public Function Load_TempSave_Dj(ByVal Djbh As String) As Boolean
        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select * from 临时单据 where 生成日期='").Append(Replace(Djbh, "'", "''")).Append("'")

        Me.Cursor = Cursors.WaitCursor
        Dim _Ret_Field As Mdl_全局变量._Ret_Input_Val
        _Ret_Field = New Mdl_全局变量._Ret_Input_Val
        Dim rd As System.Data.OleDb.OleDbDataReader
        rd = Nothing
        Try
            CNsys.RunSql(SqlStr.ToString(), rd)
            If rd.HasRows = False Then
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Dim Get_Head As Boolean = False
            Do While rd.Read()
                If Get_Head = False Then '首行
                    If Check_CMB_Val_Exist(cmbckout, rd("仓库")) = True Then cmbckout.Text = rd("仓库")
                    txtgh.Text = OC_Curr_Gh
                    txtStoreName.Text = OC_Curr_StoreName
                    ZF_Flag = False
                End If
                _Ret_Field.Bkid = rd("bkid")
                _Ret_Field.sl = rd("数量")
                _Ret_Field.Dj = SP.Get_Sp_CBDj(_Ret_Field.Bkid)
                _Ret_Field.Bz = ""
                Add_row(_Ret_Field, True, False)
            Loop
            Return True
        Catch ex As Exception
            MsgBox("读取临时保存单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(rd) = False Then rd.Close()
        End Try
    End Function
    ''' <summary>
    ''' Keeps the three total labels and the temporary-save store in step with one grid row. Totals
    ''' are read back from the labels, with non-numeric text counted as 0, and rewritten with the
    ''' amount and quantity formats. Mode 1 adds the row and records it, mode 2 subtracts it and
    ''' deletes its record, mode 3 swaps the old figures in Sousl/Soumy/Sousy for the row's current
    ''' ones, and mode 4 zeroes the totals.
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal Soumy As Decimal, ByVal Sousy As Decimal)
        Class_Dgv.DgvRow_Row_Set_Color(dr, "数量")
        Dim Now_Row_MY As Decimal = 0
        Dim Now_Row_SL As Decimal
        Dim now_row_sy As Decimal
        Dim Bf_hj_jine As Decimal
        Dim Bf_hj_MYE As Decimal
        Dim Bf_HJ_SL As Decimal

        Bf_hj_jine = 0
        Bf_hj_MYE = 0
        Bf_HJ_SL = 0
        If IsNumeric(lbhjmy.Text) Then Bf_hj_MYE = lbhjmy.Text
        If IsNumeric(Lbhjsy.Text) Then Bf_hj_jine = Lbhjsy.Text

        If IsNumeric(LBhjsl.Text) Then Bf_HJ_SL = LBhjsl.Text
        Select Case Row_Proc
            Case 1 '加行
                MyTempSave.Mdl_临时文件.Add_Rec(New MyTempSave._TempSave() With {.Djbh_RQ = TempSave_Djbh_Rq, _
                                        .dwmc = "", _
                                         .Ywlx = Mdl_全局变量.YwDj_Type.Zc_zsd, _
                                        .Ck = cmbckout.Text, _
                                        .TH_Flag = False, _
                                        .RowNum = dr.Cells("序号").Value, _
                                        .Bkid = dr.Cells("bkid").Value, _
                                        .Dj = dr.Cells("成本单价").Value, _
                                        .SL = dr.Cells("数量").Value, _
                                        .ZK = 1})
                Now_Row_MY = dr.Cells("码洋").Value
                now_row_sy = dr.Cells("实洋").Value
                Now_Row_SL = dr.Cells("数量").Value
                lbhjmy.Text = (Bf_hj_MYE + Now_Row_MY).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (Bf_hj_jine + now_row_sy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (Bf_HJ_SL + Now_Row_SL).ToString(OC_format_Num)
            ' Example: quantity total 10 with the row changed from 3 to 5 gives 10 − 3 + 5 = 12;
            ' the saved record is updated by 序号 with the discount fixed at 1.
            Case 3 '改数量
                MyTempSave.Mdl_临时文件.Chg_SL_DJ_ZK(TempSave_Djbh_Rq, dr.Cells("序号").Value, dr.Cells("数量").Value, dr.Cells("成本单价").Value, 1)
                Now_Row_MY = dr.Cells("码洋").Value
                now_row_sy = dr.Cells("实洋").Value
                Now_Row_SL = dr.Cells("数量").Value
                lbhjmy.Text = (Bf_hj_MYE - Soumy + Now_Row_MY).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (Bf_hj_jine - Sousy + now_row_sy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (Bf_HJ_SL - Sousl + Now_Row_SL).ToString(OC_format_Num)
            Case 2 '删行
                MyTempSave.Mdl_临时文件.Del_Rec(TempSave_Djbh_Rq, dr.Cells("序号").Value)
                Now_Row_MY = dr.Cells("码洋").Value
                now_row_sy = dr.Cells("实洋").Value
                Now_Row_SL = dr.Cells("数量").Value
                lbhjmy.Text = (Bf_hj_MYE - Now_Row_MY).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (Bf_hj_jine - now_row_sy).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (Bf_HJ_SL - Now_Row_SL).ToString(OC_format_Num)
            Case 4 '清空表格
                lbhjmy.Text = (0).ToString(LOA_Str_dj_xsd)
                Lbhjsy.Text = (0).ToString(LOA_Str_dj_xsd)
                LBhjsl.Text = (0).ToString(OC_format_Num)
                ' Clearing deletes all saved lines under the current key; with no key yet, one is
                ' made from the current time to the second and later adds are recorded under it.
                If TempSave_Djbh_Rq <> "" Then
                    MyTempSave.Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)
                Else
                    TempSave_Djbh_Rq = Now.ToString("yyyy-MM-dd HH:mm:ss")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Opens a transfer document by number from 转仓单 or 转仓待审核单, chosen by Dj_Type, ordered by id so
    ''' rows return in their saved order. With Copy_Flag False the document's own number, employee,
    ''' store, machine, warehouses and void state are shown. With Copy_Flag True the current
    ''' employee and store are used and the result is a new, not-void document. Rows are added
    ''' through Add_row in loading mode, which skips the duplicate check.
    ''' </summary>
    Public Function Load_Dj(ByVal Djbh As String, ByVal Dj_Type As String, ByVal Copy_Flag As Boolean) As Boolean
        ' Cleared only for a non-copy load of type Jh_zsd; the Finally block always resets it from
        ' a parameter.
        If Copy_Flag = False And Dj_Type = Mdl_全局变量.YwDj_Type.Jh_zsd Then LOC_Int_pfjh_tempfile = 0

        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select * from ")
        Select Case Dj_Type
            Case Mdl_全局变量.YwDj_Type.Zc_zsd
                SqlStr.Append(" [转仓单] ")
            Case Mdl_全局变量.YwDj_Type.Zc_ydd
                SqlStr.Append(" [转仓待审核单] ")
        End Select
        SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("'").Append(" order by [id]")


        Me.Cursor = Cursors.WaitCursor
        Dim _Ret_Field As Mdl_全局变量._Ret_Input_Val
        _Ret_Field = New Mdl_全局变量._Ret_Input_Val
        Dim rd As System.Data.OleDb.OleDbDataReader
        rd = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString(), rd)
            If rd.HasRows = False Then
                If IsNothing(rd) = False Then rd.Close()
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Dim Get_Head As Boolean = False
            Do While rd.Read()
                If Get_Head = False Then '首行
                    If Copy_Flag = False Then
                        Txtdjbh.Text = rd("单据编号")
                        Sou_djbh = Txtdjbh.Text
                        Sou_Dj_Type = Dj_Type
                        txtgh.Text = rd("工号")
                        txtStoreName.Text = rd("门店名称")
                        txtjqbh.Text = rd("机器编号")
                    Else
                        ZF_Flag = False
                        txtgh.Text = OC_Curr_Gh
                        txtStoreName.Text = OC_Curr_StoreName
                    End If
                    ' For an opened document the combos are first filled with the stored names so
                    ' the stored value can be shown; a copy takes a stored warehouse only when the
                    ' combo already offers it.
                    If Copy_Flag = False Then
                        Fill_CMB_NOSampVal(cmbckout, rd("转出仓库"))
                        cmbckout.Text = rd("转出仓库")
                        Fill_CMB_NOSampVal(cmbckin, rd("转入仓库"))
                        cmbckin.Text = rd("转入仓库")
                    Else
                        If Check_CMB_Val_Exist(cmbckout, rd("转出仓库")) = True Then cmbckout.Text = rd("转出仓库")
                        If Check_CMB_Val_Exist(cmbckin, rd("转入仓库")) = True Then cmbckin.Text = rd("转入仓库")
                    End If
                    cmbdjbz.Text = rd("单据备注")
                    ' A pending-review document shows today's date; any other type shows its
                    ' stored date.
                    Select Case Dj_Type
                        Case Mdl_全局变量.YwDj_Type.Zc_ydd
                            DTPrq.Value = Now
                        Case Else
                            DTPrq.Value = rd("日期")
                    End Select
                    ' Only "有效" marks the document as not void. Copies keep the False set
                    ' above.
                    If Copy_Flag = False Then ZF_Flag = IIf(rd("作废") = "有效", False, True)
                    ' Set after the first record so the header is filled only once.
                    Get_Head = True
                End If
                _Ret_Field.Bkid = rd("bkid")
                _Ret_Field.Dj = rd("成本单价")
                _Ret_Field.sl = rd("数量")
                _Ret_Field.Bz = rd("备注")
                Add_row(_Ret_Field, True, Copy_Flag)
            Loop
            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(rd) = False Then rd.Close()
            ' Runs even when loading failed: a finalized document is always locked, and a pending
            ' one is locked unless the user holds the 库存转仓_临时单_更改 permission; copies stay
            ' editable.
            If Copy_Flag = False Then '显示时不是复制的单据
                Select Case Dj_Type
                    Case Mdl_全局变量.YwDj_Type.Zc_zsd
                        Lock_All()
                    Case Mdl_全局变量.YwDj_Type.Zc_ydd
                        If OC_Check_Ygqx("库存转仓_临时单_更改", False, "") = False Then
                            Lock_All()
                        End If
                End Select
            End If
            ' A parameter value of "0" gives 0; any other value gives 1.
            LOC_Int_pfjh_tempfile = IIf(Read_gsxx_simp_para("批发进货创建临时文件") = "0", 0, 1)
        End Try
    End Function
    ''' <summary>
    ''' Clears the form through Clear_val with True.
    ''' </summary>
    Private Sub Btncls_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Clear_val(True)
    End Sub

End Class
