' Reverses the voiding of a wholesale bill and holds the toolbar and menu handlers of the
' wholesale form. Dj_CXZF does the reversal in one database transaction: it restores the bill
' header, posts a receipt record, and changes the customer balance. It then rewrites stock,
' stock-ledger and per-customer quantity entries for each detail row. It commits only if every
' step succeeds, and any failure jumps to Quit_Sub or the Catch block to roll back. The other
' handlers add input rows to the grid DGV in a batch, merge grid rows for the same item, and open
' menus, history and help. Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text

Imports System.Text
Imports WindowsApplication1.OffLineSale
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyTempSave

Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 撤消作废单据
    ''' </summary>
    ''' <param name="djbh">单据编号</param>
    ''' <returns>成功，返回true，否则，返回false</returns>
    ''' <remarks>撤消作废，与作废操作的数据是反方向的</remarks>
    Function Dj_CXZF(ByVal djbh As String) As Boolean
        ' Each Dj_CXZF step returns False on failure, so the caller only has to check the result.
        ' A declined prompt returns before any transaction is opened.
        Dim Cur_KH As String
        Dim Cur_KH_Mc As String
        Dim Cur_Ck As String
        Dim Cur_Gh As String
        Dim Cur_Ywy As String
        Dim Dbdr As OleDb.OleDbDataReader
        Dim dr As DataTable
        Dim Qcsl As Decimal
        Dim Zhdj As Decimal
        Dim SPzje, OldCbje, NewCbje As Decimal
        Dim MyKcdj As Class_SP
        Dim MyDJbody As New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_mx
        Dim j As Integer

        If MsgBox("您确认要对单据:" & djbh & " 进行撤消作废吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Return (False)
        End If

        ' Collects the bkid of every row whose stock goes down while online, for SP_KCSL_cj_proc
        ' after the commit. It stays Nothing when no row qualifies.
        Dim UP_Bkids() As Long = Nothing
        Dim UP_BKids_Index As Integer = -1
        Dim DjSub_Inserted_Flag As Boolean = False

        Dbdr = Nothing
        Cur_KH = ""
        Cur_KH_Mc = ""
        MyKcdj = New Class_SP
        Cur_Ck = ""
        Qcsl = 0
        Zhdj = 0
        SPzje = 0
        OldCbje = 0
        NewCbje = 0
        Cur_Gh = ""
        Cur_Ywy = ""
        dr = New DataTable
        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()   '开始处理数据库事务
        ' The flag is True while the transaction is open. Every exit path tests it, so Quit_Sub
        ' and Catch call Rollback only while the transaction is still open and never after Commit.
        DjSub_Inserted_Flag = True
        Try
            SqlStr = New StringBuilder
            SqlStr.Append("select 单据编号,业务类型,[客户编号],[作废],[退货],[仓库],[日期],[工号],[业务员],合计实洋,已收款,去零,门店名称,结算方式 from [批发总表] ")
            SqlStr.Append(" where [单据编号]='").Append(Quote_Sql_Text(djbh)).Append("'")

            CNmain.RunSql(SqlStr.ToString, Dbdr)
            If Not Dbdr.HasRows Then
                Me.Cursor = Cursors.Default
                CNmain.Rollback()
                DjSub_Inserted_Flag = False
                MsgBox("单据不存在，不能撤消作废！")
                Return (False)
            End If
            dr = New DataTable
            dr.Load(Dbdr)
            If Not IsNothing(Dbdr) Then Dbdr.Close()

            ' Only a bill whose 作废 field equals "作废" may be restored, which stops the same bill
            ' from being restored twice.
            If dr.Rows(0).Item("作废") <> "作废" Then
                Me.Cursor = Cursors.Default
                CNmain.Rollback()
                DjSub_Inserted_Flag = False
                MsgBox("单据已经是有效状态，不能再次撤消作废！")
                Return (False)
            End If

            ' TH_Flag and Cur_Dj_Type are form-level state, so this call leaves them set to the
            ' loaded bill's values.
            TH_Flag = IIf(dr.Rows(0).Item("退货") = "退货", True, False)

            Cur_Ck = dr.Rows(0).Item("仓库")
            Dim Cur_Rq As Date = OC_DbFiledVal_Ret_DateVal(dr.Rows(0).Item("日期"))
            Cur_KH = dr.Rows(0).Item("客户编号")
            Cur_KH_Mc = KH.KH_Read_Val(Cur_KH, "", "客户")
            Cur_Gh = dr.Rows(0).Item("工号")
            Cur_Ywy = dr.Rows(0).Item("业务员")
            Cur_Dj_Type = dr.Rows(0).Item("业务类型")

            ' Pf_cjtzd bills move no stock (their quantity and cost entries below are written as
            ' 0), so only the other types need the stock check. This test uses the type stored
            ' on the bill.
            If Cur_Dj_Type <> YwDj_Type.Pf_cjtzd Then
                If Not Check_kc(djbh, "撤消作废") Then
                    ' A GoTo out of the Try block runs Finally first (cursor reset, reader
                    ' closed), and then Quit_Sub rolls the transaction back.
                    GoTo Quit_Sub
                End If
            End If

            SqlStr = New StringBuilder
            ' The status is changed before the money and stock steps, and it is undone by the
            ' rollback if any later step fails.
            SqlStr.Append("update [批发总表] set [作废]='" & YwDj_Zt.YXDJ & "'")
            SqlStr.Append(" where [单据编号]='").Append(Quote_Sql_Text(djbh)).Append("'")

            CNmain.RunSql(SqlStr.ToString)

            Dim OldPf_Zje As Decimal = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(0).Item("合计实洋"))

            Dim OldPf_Yse, DJ_QlZje As Decimal
            OldPf_Yse = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(0).Item("已收款"))
            DJ_QlZje = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(0).Item("去零"))


            ''插入应退时，需要增加客户余额
            Dim DjType As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_ZB
            Dim RetDJbh_St As String = ""
            DjType = New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Skd_ZB

            DjType.djbh = ""
            DjType.Bz = "撤消作废单据"
            DjType.DjType = Cur_Dj_Type
            DjType.DjType_djbh = dr.Rows(0).Item("单据编号").ToString
            DjType.DwType = YwDj_DwType.Kh
            DjType.DwType_Dwbh = dr.Rows(0).Item("客户编号").ToString
            DjType.Skje = OldPf_Yse
            DjType.Dec_YSkje = 0

            DjType.StoreName = dr.Rows(0).Item("门店名称").ToString
            DjType.Jsfs = dr.Rows(0).Item("结算方式").ToString
            DjType.Qlje = DJ_QlZje
            DjType.DjJe = OldPf_Zje
            ' The receipt is dated from the form's date picker, while the stock entries below use
            ' the bill's stored date Cur_Rq.
            DjType.Rq = DTPrq.Value
            DjType.Jqbh = OC_Curr_jqbh
            DjType.ZF_state = YwDj_Zt.YXDJ
            DjType.cz_bz = ""

            MyDJbody.djbh = ""
            MyDJbody.Xh = 1
            MyDJbody.Rq = DjType.Rq
            MyDJbody.Skqx = ""
            MyDJbody.Zje = DjType.DjJe
            MyDJbody.Sou_Qkje = DjType.DjJe
            MyDJbody.Bcskje = DjType.Skje
            MyDJbody.BcQlje = DjType.Qlje
            ' The outstanding amount is total minus amount received minus rounding-off: 1000 − 300
            ' − 5 gives 695.
            MyDJbody.New_Qkje = MyDJbody.Zje - MyDJbody.Bcskje - MyDJbody.BcQlje
            MyDJbody.Ywlx = Cur_Dj_Type
            MyDJbody.Ywlx_djbh = DjType.DjType_djbh
            ' Skd_Add returns the new receipt number, and an empty string is treated as failure.
            RetDJbh_St = MyDJ.Mdl_金额_收款单_付款单.Skd_Add(DjType, {MyDJbody})

            If RetDJbh_St = "" Then
                GoTo Quit_Sub
            End If

            If KH.Kh_Je_Chg(dr.Rows(0).Item("客户编号").ToString, OldPf_Zje, OldPf_Yse, 0, DJ_QlZje) = False Then
                GoTo Quit_Sub
            End If
            ReDim MyKcdj.Pfdj(0)

            SqlStr = New StringBuilder
            SqlStr.Append("select [bkid],[数量],单价,折扣,[折后单价],[实洋],[成本单价],[成本金额],提成点数,提成金额  from [批发明细表] ")
            SqlStr.Append(" where [单据编号]='").Append(Quote_Sql_Text(djbh)).Append("'")

            CNmain.RunSql(SqlStr.ToString, Dbdr)
            dr = New DataTable
            dr.Load(Dbdr)
            If Not IsNothing(Dbdr) Then Dbdr.Close()


            ' Each detail row is reversed separately, and the first failing step abandons the
            ' whole transaction.
            For j = 0 To dr.Rows.Count - 1
                Qcsl = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("数量"))
                Zhdj = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("折后单价"))
                SPzje = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("实洋"))
                ' OldCbje receives the unit cost (成本单价) and NewCbje the cost amount (成本金额),
                ' whatever their names suggest.
                OldCbje = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("成本单价"))
                NewCbje = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("成本金额"))

                '库存数量
                If Cur_Dj_Type <> YwDj_Type.Pf_cjtzd Then
                    ' Stock is changed by minus the bill quantity, the opposite direction to the
                    ' void. A quantity of 4 removes 4 units from Cur_Ck.
                    If Not MyKcdj.SPKC_Add(dr.Rows(j).Item("bkid"), Cur_Ck, -Qcsl, False, False, "", True, Qcsl) Then
                        GoTo Quit_Sub
                    End If
                    ' -Qcsl < 0 holds only when Qcsl > 0. A quantity of 4 is recorded, while a
                    ' return line of −2 is not.
                    If (-Qcsl < 0) And (Mdl_断网销售.Cur_OffLine_State_Flag = False) Then
                        UP_BKids_Index = UP_BKids_Index + 1
                        ReDim Preserve UP_Bkids(UP_BKids_Index)
                        UP_Bkids(UP_BKids_Index) = dr.Rows(j).Item("bkid")
                    End If
                End If

                MyKcdj.Kcdtb.djbh = djbh
                MyKcdj.Kcdtb.dwbh = Cur_KH
                MyKcdj.Kcdtb.dwmc = Cur_KH_Mc
                MyKcdj.Kcdtb.rq = Cur_Rq
                MyKcdj.Kcdtb.ywlx = Cur_Dj_Type
                MyKcdj.Kcdtb.ck = Cur_Ck
                MyKcdj.Kcdtb.Bkid = dr.Rows(j).Item("bkid")
                ' For Pf_cjtzd bills the quantity, cost and commission are written as 0, but the
                ' amount je is still negated.
                MyKcdj.Kcdtb.sl = IIf(Cur_Dj_Type <> YwDj_Type.Pf_cjtzd, -Qcsl, 0)
                MyKcdj.Kcdtb.Dj = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("单价"))
                MyKcdj.Kcdtb.Zk = OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("折扣"))
                MyKcdj.Kcdtb.Zhdj = Zhdj
                MyKcdj.Kcdtb.je = -SPzje
                MyKcdj.Kcdtb.cbdj = OldCbje
                MyKcdj.Kcdtb.cbje = IIf(Cur_Dj_Type <> YwDj_Type.Pf_cjtzd, -NewCbje, 0)
                MyKcdj.Kcdtb.gh = Cur_Gh
                MyKcdj.Kcdtb.Ywy = Cur_Ywy
                MyKcdj.Kcdtb.Tcje = IIf(Cur_Dj_Type <> YwDj_Type.Pf_cjtzd, -OC_DbFiledVal_Ret_DecimalVal(dr.Rows(j).Item("提成金额")), 0)
                MyKcdj.Kcdtb.StoreName = txtStoreName.Text
                MyKcdj.Kcdtb.Jqbh = OC_Curr_jqbh


                If MyKcdj.kcdtb_add(MyKcdj.Kcdtb) = False Then
                    GoTo Quit_Sub
                End If

                '自动增加余额-------------------------------------
                If Cur_Dj_Type <> YwDj_Type.Pf_cjtzd Then
                    ReDim MyKcdj.Pfdj(0)
                    MyKcdj.Pfdj(0).Bkid = dr.Rows(j).Item("bkid")
                    MyKcdj.Pfdj(0).Khbh = Cur_KH
                    ' The customer quantity record receives the positive bill quantity, unlike the
                    ' negated stock change.
                    MyKcdj.Pfdj(0).Sl = Qcsl
                    If MyKcdj.Khdj_Chg_SL(MyKcdj.Pfdj) = False Then
                        GoTo Quit_Sub
                    End If
                End If
            Next

            Call Sysrec_Add(Now(), OC_Curr_Gh, "批发销售-单据撤消作废-单号:" & djbh)

            ' The history entry is written under type Pf_zsd, whatever Cur_Dj_Type the bill has.
            If Not Dj_Operation_History_Add(YwDj_Type.Pf_zsd, djbh, "撤消作废", "") Then
                GoTo Quit_Sub
            End If

            CNmain.Commit()    '调用保存单据主体与单据明细的命令
            ' The flag is cleared right after Commit, so an exception thrown later by
            ' SP_KCSL_cj_proc or MsgBox does not trigger a rollback in Catch.
            DjSub_Inserted_Flag = False
            MyKcdj.SP_KCSL_cj_proc(UP_Bkids, Cur_Ck)
            MsgBox("撤消作废操作成功！")
            Return (True)
        Catch ex As Exception
            If DjSub_Inserted_Flag = True Then CNmain.Rollback()
            MsgBox("单据撤消作废操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return (False)
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(Dbdr) Then Dbdr.Close()
        End Try
' This label is reached only through GoTo from the steps above, and it always returns False.
Quit_Sub:
        If DjSub_Inserted_Flag = True Then CNmain.Rollback()
        If Not IsNothing(Dbdr) Then Dbdr.Close()
        Me.Cursor = Cursors.Default
        Return (False)
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal: a'b becomes
    ''' a''b. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function Quote_Sql_Text(ByVal s As String) As String
        If s Is Nothing Then Return s
        Return s.Replace("'", "''")
    End Function

#Region "通用的按钮事件"
    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        ContextMenuStrip_Look.Show(MousePosition.X, MousePosition.Y)
    End Sub
    Private Sub 查看本单的操作记录ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看本单的操作记录ToolStripMenuItem.Click
        ' The history shown is for type Pf_ydd when Save is both enabled and visible, and for
        ' Pf_zsd otherwise.
        Call Look_Dj_Operation_History(IIf(BtnSave.Enabled And BtnSave.Visible, YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd), Txtdjbh.Text)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call Show_Help("批发销售")
    End Sub
#End Region


    Private Sub UC_input_key1_KeyDown(sender As Object, e As KeyEventArgs) Handles UC_input_key1.KeyDown
        ' With text in the input box the batch add always runs. With an empty box it runs only
        ' when the first returned item has a nonzero bkid.
        If UC_input_key1.txtbhtm.Text <> "" Then
        ElseIf Ret_Input_Val(0).Bkid = 0 Then
            Exit Sub
        End If
        Call 批量增加行(False)
    End Sub

    Private Sub UC_input_key1_MouseClick(sender As Object, e As MouseEventArgs) Handles UC_input_key1.MouseClick
        Call 批量增加行(True)
    End Sub

    Sub 批量增加行(Prompt_Flag As Boolean)

        Dim i As Integer
        Dim Dpro As frmproc_in
        Dim myRet_Input_Val() = Ret_Input_Val
        ' The progress form counts from 1 to the number of returned items, and it is shown only
        ' when prompting.
        Dpro = New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)
        If Prompt_Flag = True Then Dpro.Show(Me)
        InData_Err_Init()
        ' Restores Ret_Input_Val from the copy taken before InData_Err_Init, so the loop works on
        ' the array as it was on entry.
        Ret_Input_Val = myRet_Input_Val

        For i = 0 To Ret_Input_Val.GetUpperBound(0)
            If Dpro.Get_End_Flag = True Then Exit For

            Dpro.Add_1()
            System.Windows.Forms.Application.DoEvents()
            ' The fourth argument is True only for the last item. A failed add is logged with its
            ' source text and 1-based position.
            If Add_row(Nothing, Ret_Input_Val(i), False, IIf(i = Ret_Input_Val.GetUpperBound(0), True, False), True) = False Then
                InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If
        Next

        Dpro.Dispose()
        If DGV.Rows.Count > 0 Then
            DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
        End If
        ' After a full loop i is one past the last index: 5 items leave i = 5, which is clamped to
        ' 4. An early exit keeps i at the item not yet added.
        If i > Ret_Input_Val.GetUpperBound(0) Then i = Ret_Input_Val.GetUpperBound(0)

        If Prompt_Flag = True Then InData_Err_Disp_Report(i, "")
    End Sub

    Private Sub btnTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTool.Click
        ContextMenuStrip_tool.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 相同商品进行合并ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 相同商品进行合并ToolStripMenuItem.Click
        Dim i, j, Cur_Hb_row_count, hb_row_index As Integer
        Dim CurDGVCell As DataGridViewCell

        If MessageBox.Show("您确认要对相同的商品合并为一行吗？", "合并", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        Cur_Hb_row_count = 0
        ' Rows match when they share a nonzero bkid, the same 单价 and the same 折扣. Later duplicates
        ' are folded into the earlier row.
        For i = 0 To DGV.Rows.Count - 2

            For j = i + 1 To DGV.Rows.Count - 1

                If DGV.Rows(i).Cells("bkid").Value = DGV.Rows(j).Cells("bkid").Value _
                    AndAlso DGV.Rows(i).Cells("bkid").Value <> 0 Then
                    If DGV.Rows(i).Cells("单价").Value = DGV.Rows(j).Cells("单价").Value Then
                        If DGV.Rows(i).Cells("折扣").Value = DGV.Rows(j).Cells("折扣").Value Then
                            CurDGVCell = DGV.Rows(i).Cells("数量")
                            CurDGVCell.Value += DGV.Rows(j).Cells("数量").Value
                            CurDGVCell = DGV.Rows(i).Cells("码洋")
                            CurDGVCell.Value += OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(j).Cells("码洋").FormattedValue)
                            CurDGVCell = DGV.Rows(i).Cells("实洋")
                            CurDGVCell.Value += OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(j).Cells("实洋").FormattedValue)
                            CurDGVCell = DGV.Rows(i).Cells("提成金额")
                            CurDGVCell.Value += OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(j).Cells("提成金额").FormattedValue)
                            ' A bkid of 0 marks the absorbed row, so the nonzero-bkid test keeps
                            ' it from matching again. Rows of 2 and 3 units become one row of 5,
                            ' with a count of 1.
                            DGV.Rows(j).Cells("bkid").Value = 0
                            Cur_Hb_row_count += 1
                        End If
                    End If
                End If
            Next
        Next

        ' Rows are removed from the end so that indices not yet visited stay valid. Any row whose
        ' bkid is 0 is removed, including rows that were 0 before the merge.
        For hb_row_index = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(hb_row_index).Cells("bkid").Value = 0 Then
                DGV.Rows.RemoveAt(hb_row_index)
            End If
        Next
        ' Renumbering, the temporary-save rebuild and the log entry happen only when at least one
        ' row was merged. Three matching rows count as 2.
        If Cur_Hb_row_count > 0 Then
            Class_Dgv.OC_Dgv_XH_rewrite()
            Call Re_Creat_ALL(TempSave_Djbh_Rq, Uc_kh1.Getmc, cmbck.Text, YwDj_Type.Pf_zsd, TH_Flag, DGV)

            Call Sysrec_Add(Now(), OC_Curr_Gh, "批发销售-相同商品合并")
        End If

        MessageBox.Show("合并操作完成，共将 " & Cur_Hb_row_count & " 行记录进行了合并", "相同合并", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub 调整折扣ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 调整折扣ToolStripMenuItem.Click
        Call Chg_Zk()
    End Sub
End Class
