' Saves a stock transfer document built in the form's grid, which moves goods from one warehouse
' (cmbckout) to another (cmbckin), and handles the form's lookup and tool menu actions. Save_dj
' validates the header and rows, asks how to save, checks available stock, then in one database
' transaction assigns a number, writes each row, optionally moves stock and cost records in both
' warehouses, updates totals and history, and commits before any prompts. 批量增加行 feeds the shared
' Ret_Input_Val entries into the grid through Add_row with a progress form; the key, mouse and
' import handlers fill those entries first. Option Compare Text makes every string comparison here
' case-insensitive, including the warehouse name check.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyTempSave
Partial Public Class frmkczc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the saved document number, or "" on any validation failure, cancel or rollback. When
    ''' Djsh_Flag is True (save and approve) the type dialog is skipped, the type is fixed to Zc_zsd
    ''' and the caller's Already_Js_Flag is kept; otherwise the dialog result overwrites
    ''' Already_Js_Flag.
    ''' </summary>
    Private Function Save_dj(ByVal Djsh_Flag As Boolean, ByVal Already_Js_Flag As Boolean) As String

        '检查必填项
        If cmbckin.Text = cmbckout.Text Then
            MsgBox("转出与转入的仓库名称不能相同！")
            Return ""
        ElseIf cmbckin.Text = "" Then
            MsgBox("请选择转入仓库！")
            Return ""
        ElseIf cmbckout.Text = "" Then
            MsgBox("请选择转出仓库！")
            Return ""
        ElseIf DGV.Rows.Count = 0 Then
            MsgBox("您还没有录入，不能保存！")
            Return ""
        End If

        '检查一次是否做了仓库结账处理
        If END_QCJZ(False) = False Then
            Return ""
        End If
        '检查一次单据日期，看是否已作进销存日结账处理！
        If Check_JZ_Date(DTPrq.Value) = False Then
            Return ""
        End If

        Dim Djlx_Val As String = ""

        If Djsh_Flag = False Then '如果是保存并审核操作，已经设定好单据类型了。
            ' The dialog's integer result picks the type: 1 saves unsettled, 6 saves and settles,
            ' 7 saves a Zc_ydd document. Any other result, such as closing the dialog, returns ""
            ' and nothing is written. Case 7 leaves Already_Js_Flag unchanged, but stock is only
            ' moved for Zc_zsd, so that flag has no effect there.
            Dim tfrm As New frmkczc_djsavetype_select(YwDj_Type.Zc_zsd)
            If tfrm Is Nothing OrElse tfrm.IsDisposed Then
                Return ""
            End If

            Dim I As Integer
            I = tfrm.ShowDialog
            tfrm.Dispose()
            Select Case I
                Case 1 '保存待审核单
                    Djlx_Val = YwDj_Type.Zc_zsd '待审核单据的单据类型编号也为转出单
                    Already_Js_Flag = False
                Case 6 '保存并结算
                    Djlx_Val = YwDj_Type.Zc_zsd '待审核单据的单据类型编号也为转出单
                    Already_Js_Flag = True
                Case 7 '保存为常用单据
                    Djlx_Val = YwDj_Type.Zc_ydd
                Case Else
                    Return ""
            End Select
        Else
            Djlx_Val = YwDj_Type.Zc_zsd
        End If

        ' The available-stock check runs only for Zc_zsd and only when LOA_Int_xskcbztx is 1 or 3.
        ' It runs whether or not the save settles. Each row quantity is negated as an outgoing
        ' change for the source warehouse: a row of 5 is checked as -5 against cmbckout.
        If Djlx_Val = YwDj_Type.Zc_zsd And (LOA_Int_xskcbztx = 1 Or LOA_Int_xskcbztx = 3) Then
            '只有当转出单在处理时实时跟踪成本时，检查可用库存，如果不够，不允许保存。
            Dim spidary() As Long
            Dim slary() As Decimal
            Dim i As Integer
            ' Both arrays are sized to the row count so that index i in each refers to the same
            ' grid row.
            ReDim spidary(DGV.Rows.Count - 1)
            ReDim slary(DGV.Rows.Count - 1)
            For i = 0 To DGV.Rows.Count - 1
                spidary(i) = CType(DGV.Rows(i).Cells("bkid").Value, Long)
                slary(i) = CType(DGV.Rows(i).Cells("数量").Value, Decimal)
                slary(i) *= -1
            Next
            Dim clsspn As New Class_SP
            If clsspn.SPKC_Check_FKC(spidary, slary, cmbckout.Text, True) = False Then Return ""
        End If

        Cursor = Cursors.WaitCursor

        ' From here on, every exit path (commit, Catch and Save_Er_1) puts the cursor back to
        ' default.
        Dim clssp As New Class_SP '用于操作对单据编号表进行操作
        Dim OleRd As OleDbDataReader = Nothing

        ' Numbering, rows, stock, cost records, totals and history are all written in this one
        ' transaction. Any step returning False jumps to Save_Er_1 and any exception goes to
        ' Catch; both roll back unless Commit has already run.
        Dim Save_Committed As Boolean = False
        CNmain.BeginTransaction()
        Try
            ' A non-empty Sou_djbh means the grid was loaded from an existing document. For Zc_zsd
            ' the loaded number is overwritten by a freshly generated one. For Zc_ydd the old
            ' document is deleted inside the transaction and its number is reused.
            If Not Sou_djbh = "" Then
                Txtdjbh.Text = Sou_djbh
                If Djlx_Val = YwDj_Type.Zc_zsd Then
                    '如果是转出单，   
                    Txtdjbh.Text = GetORSet_New_Djbh(Djlx_Val, True, True)
                Else
                    '如果是待审核单，则删除原单
                    If Del_YWDJ(Sou_Dj_Type, New String() {Txtdjbh.Text}, False, "", False) = False Then GoTo Save_Er_1
                End If
            Else
                Txtdjbh.Text = GetORSet_New_Djbh(Djlx_Val, True, True)
            End If
            ' An empty number means none could be assigned, so the transaction is rolled back.
            If Txtdjbh.Text = "" Then GoTo Save_Er_1

            ' Combines the picked date with the current clock time by formatting both to text and
            ' parsing them back. This relies on OC_format_Date and OC_format_Time producing text
            ' that CType can read as a Date.
            Dim jjrq As Date = CType(DTPrq.Value.ToString(Mdl_全局变量.OC_format_Date) & " " & Now.ToString(Mdl_全局变量.OC_format_Time), Date)
            ' zcd is a single structure reused for every row. Each header field is reassigned and
            ' the receipt fields are reset on every pass, so values from one row never carry into
            ' the next. The header totals are copied from the labels into every row.
            Dim zcd As MyDJ.Mdl_金额_收款单_付款单._DJStruct_ZCD
            Dim i As Integer
            For i = 0 To DGV.Rows.Count - 1
                zcd.djbh = Txtdjbh.Text
                zcd.Djzt = YwDj_Zt.YXDJ
                zcd.Rq = jjrq
                zcd.Ck_Out = cmbckout.Text
                zcd.Ck_In = cmbckin.Text
                zcd.Gh = OC_Curr_Gh
                zcd.StoreName = OC_Curr_StoreName
                zcd.Hjsl = CType(LBhjsl.Text, Decimal)
                zcd.Hjmy = CType(lbhjmy.Text, Decimal)
                zcd.Hjsy = CType(Lbhjsy.Text, Decimal)
                zcd.DjBz = cmbdjbz.Text
                zcd.Jqbh = OC_Curr_jqbh
                zcd.Bkid = CType(DGV.Rows(i).Cells("bkid").Value, Long)
                zcd.sl = CType(DGV.Rows(i).Cells("数量").Value, Decimal)
                zcd.Cbdj = CType(DGV.Rows(i).Cells("成本单价").Value, Decimal)
                zcd.zcmy = CType(DGV.Rows(i).Cells("码洋").Value, Decimal)
                zcd.zcsy = CType(DGV.Rows(i).Cells("实洋").Value, Decimal)
                zcd.bz = DGV.Rows(i).Cells("备注").Value.ToString()

                zcd.ShSJ_text = ""
                zcd.RecSL = 0
                zcd.RecSJ_text = ""
                zcd.RecBZ = ""
                zcd.NoJsSL = 0
                zcd.NoJsSJ_text = ""
                zcd.NoJsBZ = ""
                zcd.RecNojs_Gh = ""

                ' Only Zc_zsd rows get an approval time, equal to the document time. When
                ' settling, the received quantity is the full row quantity and is stamped with the
                ' document time and the current operator. Zc_ydd rows keep all of these blank or
                ' zero.
                If Djlx_Val = YwDj_Type.Zc_zsd Then
                    zcd.ShSJ_text = zcd.Rq.ToString(OC_format_DateTime)
                    If Already_Js_Flag = True Then
                        zcd.RecSL = zcd.sl
                        zcd.RecSJ_text = zcd.Rq.ToString(OC_format_DateTime)
                        zcd.RecBZ = ""
                        zcd.RecNojs_Gh = OC_Curr_Gh
                    End If
                End If

                If ZCD_ADD(zcd, Djlx_Val) = False Then GoTo Save_Er_1

                ' Stock and cost records change only for a settled Zc_zsd. For a row of 10 at 实洋
                ' 200, the source warehouse gets -10 and the target +10. Of the two cost records,
                ' the source one has sl -10, je and cbje -200, and the target one has +10 and
                ' +200. Price and cost price both come from 成本单价 with discount 1, and the amount
                ' is 实洋, not sl times price.
                If Djlx_Val = YwDj_Type.Zc_zsd And Already_Js_Flag = True Then
                    If clssp.SPKC_Add(CType(DGV.Rows(i).Cells("bkid").Value, Long), cmbckout.Text, -1 * CType(DGV.Rows(i).Cells("数量").Value, Decimal), True, False, "", False, 0) = False Then GoTo Save_Er_1
                    If clssp.SPKC_Add(CType(DGV.Rows(i).Cells("bkid").Value, Long), cmbckin.Text, CType(DGV.Rows(i).Cells("数量").Value, Decimal), True, False, "", False, 0) = False Then GoTo Save_Er_1
                    '增加库存成本库记录
                    '1、减少转出仓库的库存成本记录
                    clssp.Kcdtb.djbh = zcd.djbh
                    clssp.Kcdtb.dwbh = ""
                    clssp.Kcdtb.dwmc = ""
                    clssp.Kcdtb.rq = zcd.Rq.ToString(OC_format_DateTime)
                    clssp.Kcdtb.ywlx = YwDj_Type.Zc_zsd
                    clssp.Kcdtb.ck = zcd.Ck_Out
                    clssp.Kcdtb.Bkid = zcd.Bkid
                    clssp.Kcdtb.sl = zcd.sl * -1
                    clssp.Kcdtb.Dj = zcd.Cbdj
                    clssp.Kcdtb.Zk = Decimal.One
                    clssp.Kcdtb.Zhdj = zcd.Cbdj
                    clssp.Kcdtb.je = zcd.zcsy * -1
                    clssp.Kcdtb.cbdj = zcd.Cbdj
                    clssp.Kcdtb.cbje = zcd.zcsy * -1
                    clssp.Kcdtb.gh = zcd.Gh
                    clssp.Kcdtb.Ywy = ""
                    clssp.Kcdtb.Tcje = 0
                    clssp.Kcdtb.StoreName = zcd.StoreName
                    clssp.Kcdtb.Jqbh = zcd.Jqbh
                    If clssp.kcdtb_add(clssp.Kcdtb) = False Then GoTo Save_Er_1

                    ' Kcdtb is the same shared record used for the source entry, so every field is
                    ' assigned again before the target entry is added.
                    clssp.Kcdtb.djbh = zcd.djbh
                    clssp.Kcdtb.dwbh = ""
                    clssp.Kcdtb.dwmc = ""
                    clssp.Kcdtb.rq = zcd.Rq.ToString(OC_format_DateTime)
                    clssp.Kcdtb.ywlx = YwDj_Type.Zc_zsd
                    clssp.Kcdtb.ck = zcd.Ck_In
                    clssp.Kcdtb.Bkid = zcd.Bkid
                    clssp.Kcdtb.sl = zcd.sl
                    clssp.Kcdtb.Dj = zcd.Cbdj
                    clssp.Kcdtb.Zk = Decimal.One
                    clssp.Kcdtb.Zhdj = zcd.Cbdj
                    clssp.Kcdtb.je = zcd.zcsy
                    clssp.Kcdtb.cbdj = zcd.Cbdj
                    clssp.Kcdtb.cbje = zcd.zcsy
                    clssp.Kcdtb.gh = zcd.Gh
                    clssp.Kcdtb.Ywy = ""
                    clssp.Kcdtb.Tcje = 0
                    clssp.Kcdtb.StoreName = zcd.StoreName
                    clssp.Kcdtb.Jqbh = zcd.Jqbh
                    If clssp.kcdtb_add(clssp.Kcdtb) = False Then GoTo Save_Er_1
                End If
            Next
            ' Document totals are recalculated once, after all rows are written.
            If ZCD_update_hjsl(Txtdjbh.Text, Djlx_Val) = False Then GoTo Save_Er_1

            ' A normal save logs a "保存单据" entry under the new number. The approve path instead
            ' moves the history of the Zc_ydd document Sou_djbh onto the new Zc_zsd number.
            If Djsh_Flag = False Then
                If Dj_Operation_History_Add(Djlx_Val, Txtdjbh.Text, "保存单据", "") = False Then GoTo Save_Er_1
            Else
                If Dj_Operation_History_Chg(YwDj_Type.Zc_ydd, Sou_djbh, YwDj_Type.Zc_zsd, Txtdjbh.Text) = False Then GoTo Save_Er_1
            End If

            ' Save_Committed is set right after Commit so that an exception from the follow-up
            ' steps (mini-program delete, messages, printing) returns the saved number instead of
            ' attempting a rollback.
            CNmain.Commit()
            Save_Committed = True
            ' This deletion runs after the commit and outside the transaction.
            If Not wxxcx_in_djbh = "" Then
                Wxxcx.MDL_wxxcx.deldj(wxxcx_in_djbh)
            End If
            Cursor = Cursors.Default

            If Djsh_Flag = False Then
                ' When a Zc_ydd document has been saved as Zc_zsd, a
                ' LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd of 0 asks before deleting the source document,
                ' and any other value deletes it at once. These deletions run after the commit and
                ' their results are ignored.
                If Not Sou_djbh = "" And Sou_Dj_Type = YwDj_Type.Zc_ydd And Djlx_Val = YwDj_Type.Zc_zsd Then '保存并审核
                    If LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd = 0 Then
                        If MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & "是否要删除这张待审核单？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                        End If
                    Else
                        Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                        MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text & vbCrLf & vbCrLf & "原待审核单据【" & Sou_djbh & "】已自动删除")
                    End If
                Else
                    MsgBox("保存操作完成！" & vbCrLf & vbCrLf & "单据编号:" & Txtdjbh.Text)
                End If

                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Sou_djbh is pointed at the saved number before printing, because no number
                    ' is passed to Prn_Dj.
                    Sou_djbh = Txtdjbh.Text
                    Prn_Dj(Djlx_Val, "", False, "")
                End If
            Else
                ' On the approve path the source document is deleted without asking.
                Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
            End If
            Return Txtdjbh.Text
        Catch ex As Exception
            Cursor = Cursors.Default
            If Save_Committed Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                Return Txtdjbh.Text
            End If
            CNmain.Rollback()
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return ""
        Finally
            If Information.IsNothing(OleRd) = False Then
                OleRd.Close()
            End If
        End Try

' Reached only through GoTo from inside the Try, always before Commit. Leaving the Try this way
' runs the Finally block first, then this code rolls back and returns "".
Save_Er_1:
        CNmain.Rollback()
        If Information.IsNothing(OleRd) = False Then
            OleRd.Close()
        End If
        Cursor = Cursors.Default
        Return ""
    End Function

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        ContextMenuStrip_Look.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 查找历史单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查找历史单据ToolStripMenuItem.Click
        Dim tfrm As New frmkczc_admin
        If tfrm Is Nothing OrElse tfrm.IsDisposed Then
            Exit Sub
        End If

        tfrm.Show()
    End Sub

    Private Sub 查看本单的操作记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看本单的操作记录ToolStripMenuItem.Click
        ' The history type depends on the save button: if it is enabled and visible the document
        ' is treated as Zc_ydd, otherwise as Zc_zsd.
        Look_Dj_Operation_History(IIf(BtnSave.Enabled And BtnSave.Visible, YwDj_Type.Zc_ydd, YwDj_Type.Zc_zsd), Txtdjbh.Text)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("库存转仓")
    End Sub

    Private Sub UC_input_key1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_input_key1.KeyDown
        ' With an empty code box and a first entry whose Bkid is 0 there is nothing to add.
        ' Otherwise rows are added without the error report, which only the mouse path shows.
        If UC_input_key1.txtbhtm.Text = "" Then
            If Ret_Input_Val(0).Bkid = 0 Then
                Exit Sub
            End If
        End If
        批量增加行(False)
    End Sub

    Private Sub UC_input_key1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UC_input_key1.MouseClick
        批量增加行(True)
    End Sub

    Public Sub 批量增加行(ByVal Prompt_Flag As Boolean)
        ' The current entries are held in a local before the progress form is shown and the error
        ' log is reset, then assigned back, so the loop works on the entries that were present at
        ' the call.
        Dim Ret_Input_Val_Ary() As _Ret_Input_Val = Ret_Input_Val
        Dim tfrm As New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)
        tfrm.Show(Me)
        InData_Err_Init() '清空错误记录，准备下面的循环
        Ret_Input_Val = Ret_Input_Val_Ary
        Dim I As Integer
        ' The loop stops early once the progress form reports its end flag. Each entry that
        ' Add_row rejects is logged with its 1-based position and source text.
        For I = 0 To Ret_Input_Val.GetUpperBound(0)
            If tfrm.Get_End_Flag = True Then
                Exit For
            End If
            tfrm.Add_1()
            Application.DoEvents()
            If Add_row(Ret_Input_Val(I), False, False) = False Then
                InData_Err_AddRec(Ret_Input_Val(I).Sou_Text, I + 1)
            End If
        Next
        If tfrm.Visible Then tfrm.Close()
        If DGV.Rows.Count > 0 Then
            DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
        End If

        If I > Ret_Input_Val.GetUpperBound(0) Then I = Ret_Input_Val.GetUpperBound(0)

        If Prompt_Flag = True Then InData_Err_Disp_Report(I, "")
    End Sub
    Private Sub btnTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTool.Click
        ContextMenuStrip_tool.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 相同商品进行合并ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 相同商品进行合并ToolStripMenuItem.Click
        If MessageBox.Show("您确认要对相同的商品合并为一行吗？", "合并", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Merging adds 数量, 码洋 and 实洋 of later duplicates into the first row with the same bkid,
        ' then marks the duplicates with bkid 0.
        Dim I, j As Integer
        Dim di_count As Integer = 0

        ' Compares every pair of rows, which is quadratic in the row count. A row already marked 0
        ' can never match, because the outer row must have a non-zero bkid. Example: bkids 7, 3, 7
        ' leave row 0 with both rows' amounts, mark row 2 as 0, and give di_count 1.
        For I = 0 To DGV.Rows.Count - 2
            For j = I + 1 To DGV.Rows.Count - 1
                If DGV.Rows(I).Cells("bkid").Value = DGV.Rows(j).Cells("bkid").Value AndAlso DGV.Rows(I).Cells("bkid").Value <> 0 Then
                    DGV.Rows(I).Cells("数量").Value += DGV.Rows(j).Cells("数量").Value
                    DGV.Rows(I).Cells("码洋").Value += DGV.Rows(j).Cells("码洋").Value
                    DGV.Rows(I).Cells("实洋").Value += DGV.Rows(j).Cells("实洋").Value
                    DGV.Rows(j).Cells("bkid").Value = 0
                    di_count += 1
                End If
            Next
        Next

        ' Removal walks backward so that deleting a row does not shift the rows still to be
        ' checked. Every row with bkid 0 is removed, including rows that already had 0 before the
        ' merge.
        For I = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(I).Cells("bkid").Value = 0 Then
                DGV.Rows.RemoveAt(I)
            End If
        Next

        ' Row numbering and the temporary save are rebuilt only when at least one row was merged.
        If di_count > 0 Then
            Class_Dgv.OC_Dgv_XH_rewrite()
            Re_Creat_ALL(TempSave_Djbh_Rq, "", cmbckout.Text, YwDj_Type.Zc_zsd, False, DGV)
        End If

        MessageBox.Show("合并操作完成，共将 " & CType(di_count, String) & " 行记录进行了合并", "相同合并", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub 查看上一张单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看上一张单据ToolStripMenuItem.Click
        Look_dj_UpORDown(YwDj_Type.Zc_zsd, Txtdjbh.Text, "up")
    End Sub
    Private Sub 查看下一张单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看下一张单据ToolStripMenuItem.Click
        Look_dj_UpORDown(YwDj_Type.Zc_zsd, Txtdjbh.Text, "down")
    End Sub

    Private Sub btnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind_dj.Click
        Dim tfrm As New frmkczc_admin
        If tfrm Is Nothing OrElse tfrm.IsDisposed Then
            Exit Sub
        End If
        tfrm.Show()
    End Sub

    Private Sub 导入转出仓库中库存不为0的商品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导入转出仓库中库存不为0的商品ToolStripMenuItem.Click
        Dim kcdtb_val_frm As New frmselect_cmb
        kcdtb_val_frm.Text = "导入转出仓库中库存不为0的商品--选择指定的类别:"

        Fill_Splb(kcdtb_val_frm.cmbmc)
        kcdtb_val_frm.cmbmc.Items.Add("所有商品")
        kcdtb_val_frm.cmbmc.Text = "所有商品"
        If kcdtb_val_frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Dim Sqlstr As String = ""

        ' Single quotes in the warehouse name are doubled for the SQL literal. Unless 所有商品 is
        ' chosen, a subquery limits the result to items whose 类别 is in the list returned by
        ' OC_Get_lb_Son for the chosen category.
        Sqlstr = "select bkid,数量 from book仓库 where 仓库='" & cmbckout.Text.Replace("'", "''") & "' and 数量<>0"
        If kcdtb_val_frm.cmbmc.Text <> "所有商品" Then

            Sqlstr &= " and bkid in (select bkid  from bookinfo where  [类别] in ( " & OC_Get_lb_Son(kcdtb_val_frm.cmbmc.Text, "商品") & "))"
        End If

        Dim OleRd As OleDbDataReader = Nothing
        CNmain.RunSql(Sqlstr, OleRd)

        ' Ret_Input_Val is rebuilt with one entry per result row, grown by ReDim Preserve. If no
        ' row is read, i stays -1 and only the message is shown.
        Ret_Input_Val = Nothing
        Dim i As Integer = -1
        Do While OleRd.Read
            i += 1
            ReDim Preserve Ret_Input_Val(i)
            Ret_Input_Val(i).Bkid = CType(OleRd("bkid"), Long)
            Ret_Input_Val(i).sl = OC_DbFiledVal_Ret_StrVal(OleRd("数量"))
            Ret_Input_Val(i).Bz = ""
        Loop
        OleRd.Close()
        If i > -1 Then
            批量增加行(True)
        Else
            MessageBox.Show("转出仓库【" & cmbckout.Text & "】 没有检索到库存不为0的记录！")
        End If
    End Sub

    Private Sub 调整数量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调整数量ToolStripMenuItem.Click
        Chg_SL()
    End Sub

End Class
