' Two jobs are handled on the purchase form: un-voiding a saved purchase receipt, and the toolbar
' and context-menu actions that edit the grid. Dj_CXZF works inside one CNmain transaction. It
' reads the receipt header, posts a payment record and a supplier balance change, and marks the
' receipt valid. It then replays each detail line into stock cost, quantity, tracking and purchase
' totals, and commits only if every step succeeds. The grid actions add rows in bulk from
' Ret_Input_Val, merge identical goods, and rework discounts; they share the DGV grid and form
' fields such as TH_Flag and Cur_Dj_Type.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyTempSave

Imports System.Data.OleDb
Imports System.Text
Partial Public Class Frmjh
  Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only after Commit. It returns False when the user declines, the receipt is
    ''' missing or not voided, a helper returns False (via Err1), or an exception is thrown.
    ''' </summary>
    Public Function Dj_CXZF(ByVal djbh As String) As Boolean

        Dim Zf_Flag As Boolean
        Dim kcsp As Class_SP
        Dim Dec_qkje As Decimal

        ' The question comes before the transaction opens, so answering No leaves the database
        ' untouched.
        If MsgBox("您确认要对单据:" & djbh & " 进行撤消作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False


        '------------------------声明变量部分

        Dim RD As System.Data.OleDb.OleDbDataReader = Nothing
        kcsp = New Class_SP
        Dim MsgReturn As String = ""
        Dim D_sl As Decimal = 0
        Dim hp_zhj As Decimal = 0
        Dim D_je As Decimal = 0
        Dim Gysbh As String = ""
        Dim gysmc As String = ""
        Dim Gh As String = ""
        Dim DT As New DataTable


        '----------------------获取当前单据信息
        Dim ck As String
        Dim Rq As Date

        Dim Ywy As String

        Dim hjzje As Decimal
        Dim Yfje As Decimal
        Dim Qlje As Decimal
        Dim DJBZ As String

        Dim Fkd_ZB As _DJStruct_Fkd_ZB
        Dim Fkd_MX As _DJStruct_Fkd_mx


        Me.Cursor = Cursors.WaitCursor
        ' From here on, every exit path either commits or rolls back this transaction.
        CNmain.BeginTransaction()

        Try
            '-读取主表
            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select 单据编号,业务类型,[供应商编号],门店名称,结算方式,[作废],[退货],[仓库],[日期],[工号],合计实洋,已付款,去零 from [进货总表] ")
            ' Single quotes in the receipt number are doubled so the value stays inside the SQL
            ' literal.
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, RD)
            If RD.HasRows = False Then
                Me.Cursor = Cursors.Default
                CNmain.Rollback()
                MsgBox("单据不存在，不能撤消作废！")
                Return False
            End If
            DT = New DataTable
            DT.Load(RD)
            If IsNothing(RD) = False Then RD.Close()

            ' Only a header whose 作废 column holds exactly "作废" can be restored; any other value is
            ' treated as already valid.
            If DT.Rows(0).Item("作废") <> "作废" Then
                Me.Cursor = Cursors.Default
                CNmain.Rollback()
                MsgBox("单据已经是有效状态，不能再次撤消作废！")
                Return False
            End If

            '--------------取出主表信息
            TH_Flag = IIf(DT.Rows(0).Item("退货") = "退货", True, False)
            ck = DT.Rows(0).Item("仓库")
            Rq = OC_DbFiledVal_Ret_DateVal(DT.Rows(0).Item("日期"))
            Gysbh = DT.Rows(0).Item("供应商编号")
            gysmc = GYS.Gys_Read_Val(Gysbh, "", "供应商")
            Gh = DT.Rows(0).Item("工号")
            Cur_Dj_Type = DT.Rows(0).Item("业务类型")
            ' Only this receipt type skips the stock check.
            If Cur_Dj_Type <> YwDj_Type.jh_cjtzd Then
                ' The stock check runs for every type except jh_cjtzd, and a failure rolls back
                ' through Err1.
                If Check_kc(djbh, "撤消作废") = False Then GoTo Err1
            End If
            hjzje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("合计实洋"))
            Yfje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("已付款"))
            Qlje = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(0).Item("去零"))
            MsgReturn = ""
            '-------------作废此单据连带付款单的进行冲减

            Fkd_ZB = New _DJStruct_Fkd_ZB
            Fkd_ZB.djbh = ""
            Fkd_ZB.Bz = "撤消作废单据"
            Fkd_ZB.DjType = Cur_Dj_Type
            Fkd_ZB.DjType_djbh = DT.Rows(0).Item("单据编号").ToString
            Fkd_ZB.DwType = YwDj_DwType.Gys
            Fkd_ZB.DwType_Dwbh = DT.Rows(0).Item("供应商编号").ToString
            Fkd_ZB.DjJe = hjzje
            Fkd_ZB.Fkje = Yfje
            Fkd_ZB.Qlje = Qlje
            Fkd_ZB.Dec_YFkje = 0
            Fkd_ZB.StoreName = DT.Rows(0).Item("门店名称").ToString
            Fkd_ZB.Jsfs = DT.Rows(0).Item("结算方式").ToString
            ' The payment record is dated from the form's date picker, not from the receipt's own
            ' 日期 read into Rq.
            Fkd_ZB.Rq = DTPrq.Value
            Fkd_ZB.Jqbh = OC_Curr_jqbh
            Fkd_ZB.ZF_state = YwDj_Zt.YXDJ
            Fkd_ZB.cz_bz = ""

            Fkd_MX.djbh = ""
            Fkd_MX.Xh = 1
            Fkd_MX.Rq = Fkd_ZB.Rq
            Fkd_MX.Fkqx = ""
            Fkd_MX.Zje = Fkd_ZB.DjJe
            Fkd_MX.Sou_Qkje = Fkd_ZB.DjJe
            Fkd_MX.BcFkje = Fkd_ZB.Fkje
            Fkd_MX.BcQlje = Fkd_ZB.Qlje
            ' This is the balance left after payment and rounding-off; e.g. a total of 1000, paid
            ' 600 and rounding 0.5 leave 399.5.
            Fkd_MX.New_Qkje = Fkd_MX.Zje - Fkd_MX.BcFkje - Fkd_MX.BcQlje
            Fkd_MX.Ywlx = Fkd_ZB.DjType
            Fkd_MX.Ywlx_djbh = Fkd_ZB.DjType_djbh

            ' Fkd_Add reports success with a non-empty string; an empty return is treated as
            ' failure.
            MsgReturn = Fkd_Add(Fkd_ZB, New _DJStruct_Fkd_mx() {Fkd_MX})
            If MsgReturn = "" Then GoTo Err1
            ' The supplier balance is moved by the receipt total, paid amount and rounding, with 0
            ' passed in the fourth slot.
            If GYS.Gys_Je_Chg(DT.Rows(0).Item("供应商编号").ToString, hjzje, Yfje, 0, Qlje) = False Then GoTo Err1

            '------------修改单据的作废状态为有效

            SqlStr = New System.Text.StringBuilder
            ' The status changes before the details are replayed, so a later failure must roll
            ' back to keep the receipt voided.
            SqlStr.Append("update [进货总表] set [作废]='" & YwDj_Zt.YXDJ & "'")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString)

            '-------------读取明细记录
            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select [bkid],[数量],单价,折扣,[折后单价],[实洋] from [进货明细表] ")
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, RD)
            DT = New DataTable
            DT.Load(RD)
            If IsNothing(RD) = False Then RD.Close()

            ' Each detail line is replayed in turn; the first helper that returns False abandons
            ' the whole transaction.
            For i As Integer = 0 To DT.Rows.Count - 1
                D_sl = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(i).Item("数量"))
                hp_zhj = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(i).Item("折后单价"))
                D_je = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(i).Item("实洋"))
                '------------作废商品库存
                If Cur_Dj_Type <> YwDj_Type.jh_cjtzd Then
                    ' Cost price is updated before the quantity is added to warehouse ck, and both
                    ' are skipped for jh_cjtzd.
                    If kcsp.SP_Chg_CBJ(DT.Rows(i).Item("bkid"), D_sl, hp_zhj, False) = False Then GoTo Err1
                    If kcsp.SPKC_Add(DT.Rows(i).Item("bkid"), ck, D_sl, True, False, "", False, 0) = False Then GoTo Err1
                End If
                '------------增加库存跟踪
                kcsp.Kcdtb.djbh = djbh
                ' Kcdtb is one shared structure overwritten field by field on every row before
                ' kcdtb_add stores it.
                kcsp.Kcdtb.dwbh = Gysbh
                kcsp.Kcdtb.dwmc = gysmc
                kcsp.Kcdtb.rq = Rq
                kcsp.Kcdtb.ywlx = Cur_Dj_Type
                kcsp.Kcdtb.ck = ck
                kcsp.Kcdtb.Bkid = DT.Rows(i).Item("bkid")
                ' For jh_cjtzd the tracking record carries zero quantity and zero cost amount,
                ' because stock was not touched; price and amount are still recorded.
                kcsp.Kcdtb.sl = IIf(Cur_Dj_Type <> YwDj_Type.jh_cjtzd, D_sl, 0)
                kcsp.Kcdtb.Dj = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(i).Item("单价"))
                kcsp.Kcdtb.Zk = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(i).Item("折扣"))
                kcsp.Kcdtb.Zhdj = hp_zhj
                kcsp.Kcdtb.je = D_je
                kcsp.Kcdtb.cbdj = hp_zhj
                kcsp.Kcdtb.cbje = IIf(Cur_Dj_Type <> YwDj_Type.jh_cjtzd, D_je, 0)
                kcsp.Kcdtb.gh = Gh
                kcsp.Kcdtb.Ywy = ""
                kcsp.Kcdtb.Tcje = 0
                kcsp.Kcdtb.StoreName = txtStoreName.Text
                kcsp.Kcdtb.Jqbh = OC_Curr_jqbh
                If kcsp.kcdtb_add(kcsp.Kcdtb) = False Then GoTo Err1

                If Cur_Dj_Type <> YwDj_Type.jh_cjtzd Then
                    '----------------扣减商品的进货数量的累计数量
                    ReDim kcsp.Jhdj(0)
                    ' Jhdj is resized to a single element each row, so Gysdj_Chg_SL sees only this
                    ' item for this supplier.
                    kcsp.Jhdj(0).Bkid = DT.Rows(i).Item("bkid")
                    kcsp.Jhdj(0).Gysbh = Gysbh
                    kcsp.Jhdj(0).Sl = D_sl
                    If kcsp.Gysdj_Chg_SL(kcsp.Jhdj) = False Then GoTo Err1

                    ' The product's running purchase quantity is adjusted by this line's quantity,
                    ' again only for types other than jh_cjtzd.
                    If kcsp.SP_Chg_TotalJhSL(DT.Rows(i).Item("bkid"), D_sl) = False Then GoTo Err1


                End If
            Next

            Sysrec_Add(Now, OC_Curr_Gh, "采购进货-单据撤消作废-单号:" & djbh)

            ' History is written under Jh_zsd whatever Cur_Dj_Type is, and a failure here still
            ' rolls everything back.
            If Dj_Operation_History_Add(YwDj_Type.Jh_zsd, djbh, "撤消作废", "") = False Then GoTo Err1
            CNmain.Commit()
            MsgBox("撤消作废操作成功！")
            Return True


        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据撤消作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            ' Finally also runs when GoTo Err1 leaves the Try block, so the reader is closed on
            ' every path.
            If IsNothing(RD) = False Then RD.Close()
        End Try


' Err1 is reached by GoTo when a helper returns False; it rolls back silently, and any message is
' left to the helper.
Err1:

        CNmain.Rollback()
        If IsNothing(RD) = False Then RD.Close()
        Me.Cursor = Cursors.Default
        Return False
    End Function

    Private Sub BtnLook_Click(sender As System.Object, e As System.EventArgs) Handles BtnLook.Click
        ' The menu opens at the current mouse position on screen.
        Me.ContextMenuStrip_Look.Show(Me.MousePosition.X, Me.MousePosition.Y)

    End Sub


    Private Sub 查看本单的操作记录ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 查看本单的操作记录ToolStripMenuItem.Click
        ' The history is looked up as Jh_ydd while the save button is enabled and visible, and as
        ' Jh_zsd otherwise.
        Look_Dj_Operation_History(IIf(BtnSave.Enabled And BtnSave.Visible, YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd), Txtdjbh.Text)
    End Sub

    Private Sub BtnHelp_Click(sender As System.Object, e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("采购业务")
    End Sub


    Private Sub UC_input_key1_KeyDown(sender As Object, e As KeyEventArgs) Handles UC_input_key1.KeyDown
        ' Nothing happens only when the code box is empty and the first pending entry has Bkid 0;
        ' otherwise rows are added without the error report.
        If UC_input_key1.txtbhtm.Text = "" Then If Ret_Input_Val(0).Bkid = 0 Then Exit Sub
        批量增加行(False)
    End Sub
    ''' <summary>
    ''' A mouse click adds the pending entries and shows the error report afterward.
    ''' </summary>
    Private Sub UC_input_key1_MouseClick(sender As Object, e As MouseEventArgs) Handles UC_input_key1.MouseClick
        批量增加行(True)

    End Sub

    ''' <summary>
    ''' Each entry of Ret_Input_Val becomes one grid row through Add_row, with a progress form that
    ''' can stop the loop. Rows that fail are logged with their 1-based position.
    ''' </summary>
    Public Sub 批量增加行(ByVal Prompt_Flag As Boolean)
        Dim ret_val_tem() As _Ret_Input_Val
        Dim frm_tem As frmproc_in
        ret_val_tem = Ret_Input_Val
        frm_tem = New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)
        frm_tem.Show(Me)

        MyInData.Mdl_导入数据.InData_Err_Init()

        ' The array reference captured before the progress form and error log were set up is
        ' assigned back to the field.
        Ret_Input_Val = ret_val_tem
        Dim i As Integer
        For i = 0 To Ret_Input_Val.GetUpperBound(0)

            If frm_tem.Get_End_Flag = True Then Exit For
            frm_tem.Add_1()
            Application.DoEvents()
            ' Only the final entry passes True in the fourth argument.
            If Add_row(Nothing, Ret_Input_Val(i), False, IIf(i = Ret_Input_Val.GetUpperBound(0), True, False), True, True) = False Then
                MyInData.Mdl_导入数据.InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If
        Next
        If frm_tem.Visible = True Then frm_tem.Close()
        If DGV.Rows.Count > 0 Then DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
        ' A completed For loop leaves i one past the end; with 5 entries, i ends at 5 and is
        ' clamped to 4. An early stop keeps the index where it stopped.
        If i > Ret_Input_Val.GetUpperBound(0) Then i = Ret_Input_Val.GetUpperBound(0)
        If Prompt_Flag = True Then MyInData.Mdl_导入数据.InData_Err_Disp_Report(i, "")
    End Sub


    Private Sub btnTool_Click(sender As Object, e As EventArgs) Handles btnTool.Click

        ContextMenuStrip_tool.Show(Me.MousePosition.X, Me.MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Rows with the same non-zero bkid, price and discount are merged. The later row's quantity,
    ''' 码洋 and 实洋 are added to the earlier row, and the later row is marked by setting its bkid to
    ''' 0.
    ''' </summary>
    Private Sub 相同商品进行合并ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 相同商品进行合并ToolStripMenuItem.Click

        Dim Cnt As Integer = 0
        Dim i As Integer
        Dim ii As Integer

        If MessageBox.Show("您确认要对相同的商品合并为一行吗？", "合并", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub


        For i = 0 To DGV.Rows.Count - 2
            For ii = i + 1 To DGV.Rows.Count - 1

                ' A row already merged has bkid 0, so it can't be merged again into a third row.
                If DGV.Rows(i).Cells("bkid").Value = DGV.Rows(ii).Cells("bkid").Value AndAlso DGV.Rows(i).Cells("bkid").Value <> 0 Then
                    If DGV.Rows(i).Cells("单价").Value = DGV.Rows(ii).Cells("单价").Value Then

                        If DGV.Rows(i).Cells("折扣").Value = DGV.Rows(ii).Cells("折扣").Value Then

                            DGV.Rows(i).Cells("数量").Value += DGV.Rows(ii).Cells("数量").Value
                            DGV.Rows(i).Cells("码洋").Value += DGV.Rows(ii).Cells("码洋").Value
                            DGV.Rows(i).Cells("实洋").Value += DGV.Rows(ii).Cells("实洋").Value
                            DGV.Rows(ii).Cells("bkid").Value = 0
                            Cnt += 1
                        End If


                    End If
                End If
            Next
        Next

        ' Removal runs backward so deleting a row doesn't shift the rows still to be checked; rows
        ' that had bkid 0 beforehand are removed too.
        For i = DGV.Rows.Count - 1 To 0 Step -1

            If DGV.Rows(i).Cells("bkid").Value = 0 Then DGV.Rows.RemoveAt(i)
        Next

        ' Rows are renumbered and the temporary save is rebuilt only when something was actually
        ' merged.
        If Cnt > 0 Then
            '===================重新排序生成临时文件



            Class_Dgv.OC_Dgv_XH_rewrite()
            Re_Creat_ALL(TempSave_Djbh_Rq, Uc_Gys1.Getmc(), cmbck.Text, YwDj_Type.Jh_zsd, TH_Flag, DGV)
            Sysrec_Add(Now, OC_Curr_Gh, "采购进货-相同商品合并")
            '===================结束重新排序生成临时文件
        End If
        MessageBox.Show("合并操作完成，共将 " & Cnt & " 行记录进行了合并", "相同合并", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

    End Sub

    Private Sub 调整折扣ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 调整折扣ToolStripMenuItem.Click
        Chg_Zk()
    End Sub
    ''' <summary>
    ''' The target rows are all rows, the checked 选取 rows, or else the current row. Each gets a new
    ''' discount that replaces, adds to, or multiplies the old one, and its amounts are then
    ''' recalculated.
    ''' </summary>
    Private Sub Chg_Zk()
        Dim frm As New Frminput_Chg_Zk
        Dim Dec_Zk As Decimal
        If frm Is Nothing OrElse frm.IsDisposed() Then
            Exit Sub
        End If
        If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim Row_Index() As Integer = {}
        Dim Row_Index_Cnt As Integer = -1
        Dim Enable_Flag As Boolean = False
        Dim Row_index_sl As Decimal = 0
        Dim Row_index_je As Decimal = 0
        Dim Row_index_My As Decimal = 0
        ' Indexes are collected from the bottom of the grid upward.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If frm.OptRow_All.Checked = True Then
                Row_Index_Cnt += 1
                ReDim Preserve Row_Index(Row_Index_Cnt)
                Row_Index(Row_Index_Cnt) = i
                Enable_Flag = True
            Else
                If DGV.Rows(i).Cells("选取").Value = True Then
                    Row_Index_Cnt += 1
                    ReDim Preserve Row_Index(Row_Index_Cnt)
                    Row_Index(Row_Index_Cnt) = i
                    Enable_Flag = True
                End If
            End If
        Next
        ' With no rows chosen, the current row is used; with no current row either, Row_Index
        ' stays empty, the loop is skipped and 0 rows are reported.
        If Enable_Flag = False Then
            If DGV.CurrentRow IsNot Nothing Then
                Row_Index_Cnt += 1
                ReDim Preserve Row_Index(Row_Index_Cnt)
                Row_Index(Row_Index_Cnt) = DGV.CurrentRow.Index
                Enable_Flag = True
            End If

        End If


        Dim dgvrow As DataGridViewRow

        For i As Integer = 0 To Row_Index.GetUpperBound(0)
            dgvrow = DGV.Rows(Row_Index(i))
            ' The old quantity, 码洋 and 实洋 are captured before editing so JE_Row_Chg can apply the
            ' difference.
            Row_index_sl = dgvrow.Cells("数量").Value
            Row_index_My = dgvrow.Cells("码洋").Value
            Row_index_je = dgvrow.Cells("实洋").Value

            ' With an old discount of 0.8 and an entry of 0.1, the new discount is 0.1 when
            ' replacing, 0.9 when adding and 0.08 when multiplying.
            If frm.OptZk_New.Checked = True Then Dec_Zk = CDec(frm.Txtzk.Text)
            If frm.OptZk_Add.Checked = True Then Dec_Zk = CDec(frm.Txtzk.Text) + dgvrow.Cells("折扣").Value
            If frm.OptZk_x.Checked = True Then Dec_Zk = CDec(frm.Txtzk.Text) * dgvrow.Cells("折扣").Value
            Sysrec_Add(Now, OC_Curr_Gh, "采购进货-商品打折-品名:" & dgvrow.Cells("品名").Value.ToString & ",原折扣:" & Format(dgvrow.Cells("折扣").Value, "0.0000") & ",新折扣:" & Dec_Zk.ToString)

            dgvrow.Cells("折扣").Value = Dec_Zk
            Dim Dec_dj, Dec_My, Dec_je, Dec_sl, Dec_Row_Zk As Decimal
            Dec_dj = dgvrow.Cells("单价").Value
            Dec_Row_Zk = dgvrow.Cells("折扣").Value
            Dec_sl = dgvrow.Cells("数量").Value
            ' Each value is formatted with LOA_Str_dj_xsd and parsed back, which rounds it to that
            ' format. 折后价 is price times discount, 码洋 is quantity times price, and 实洋 comes from
            ' CMP_sp_row_je.
            dgvrow.Cells("折后价").Value = OC_DbFiledVal_Ret_DecimalVal((Dec_dj * Dec_Row_Zk).ToString(LOA_Str_dj_xsd))
            dgvrow.Cells("码洋").Value = OC_DbFiledVal_Ret_DecimalVal((Dec_sl * Dec_dj).ToString(LOA_Str_dj_xsd))
            dgvrow.Cells("实洋").Value = OC_DbFiledVal_Ret_DecimalVal((CMP_sp_row_je(Dec_sl, Dec_dj, Dec_Row_Zk)).ToString(LOA_Str_dj_xsd))

            ' JE_Row_Chg is called with mode 3 and the pre-edit values for this row.
            JE_Row_Chg(3, dgvrow, Row_index_sl, Row_index_My, Row_index_je)
        Next

        MessageBox.Show("已对 " & Row_Index.GetUpperBound(0) + 1 & " 行的商品做了折扣修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)


    End Sub

    Private Sub 调整数量ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 调整数量ToolStripMenuItem.Click

        Chg_SL()
    End Sub
End Class
