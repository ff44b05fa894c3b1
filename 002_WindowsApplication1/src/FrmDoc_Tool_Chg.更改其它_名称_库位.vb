' Applies one batch edit at a time to goods listed in the grid DGV and writes each change to the
' bookinfo table. Each handler walks the shared row list from index 0 to Dgv_chg_rownum, maps it
' through Dgv_chg_row to a grid row, and reads that row's bkid. It then either issues one update
' per goods item through CNmain.RunSql or passes a single-item array to class_kw for
' storage-location changes. Dgv_chg_row and Dgv_chg_rownum must be filled before any button is
' used, and select_sp decides through select_row_flag whether all rows or only the selected ones
' are targeted. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Partial Public Class FrmDoc_Tool_Chg
    Inherits System.Windows.Forms.Form

    '*******************************************************
    '表格数据源
    '是否要提示更改部份商品
    '最后要更改的行数
    '最后要更改的行号数组

    '*******************************************************
    '更改库存上限
    Private Sub btnchg_kcsx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_kcsx.Click
        Dim kcsx As Decimal
        Dim i As Integer
        Try
            kcsx = 0.0
            ' Text that is not numeric leaves kcsx at 0, so an empty box sets the upper limit to 0
            ' rather than being refused; numeric text is converted implicitly to Decimal.
            If IsNumeric(txtkcsx.Text) Then kcsx = txtkcsx.Text
            If kcsx < 0 Then
                MessageBox.Show("上限数值要求不能小于0!")
                Exit Sub
            End If

            ' Dgv_chg_rownum is the last index, not a count, so the loop is inclusive: with 2 it
            ' updates Dgv_chg_row(0) to Dgv_chg_row(2) and the message reports 3 rows. Each row is
            ' its own update, so an error partway leaves the earlier rows changed.
            For i = 0 To Dgv_chg_rownum
                '更改当前行商品的库存上限
                CNmain.RunSql("update bookinfo set 库存上限=" & kcsx & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbNewLine & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbNewLine & ex.Message)
            Return
        End Try
    End Sub

    '更改库存下限
    Private Sub btnchg_kcxx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_kcxx.Click
        Dim kcxx As Decimal
        Dim i As Integer
        Try
            kcxx = 0.0
            ' Same rule as the upper limit: non-numeric input becomes 0, and only negative values
            ' are refused.
            If IsNumeric(txtkcxx.Text) Then kcxx = txtkcxx.Text
            If kcxx < 0 Then
                MessageBox.Show("下限数值要求不能小于0!")
                Exit Sub
            End If

            For i = 0 To Dgv_chg_rownum
                '更改当前行商品的库存下限
                CNmain.RunSql("update bookinfo set 库存下限=" & kcxx & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbNewLine & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbNewLine & ex.Message)
            Exit Sub
        End Try
    End Sub

    '按产品清单更改编号及名称
    Private Sub btnchgcpbh_cpqd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgcpbh_cpqd.Click
        Dim frm_find As frmDoc_Find

        If txtsoubh.Text = "" Then
            MessageBox.Show("请先录入产品编号中包含的符合！")
            txtsoubh.Focus()
            Exit Sub
        End If

        Dim sql_global As String = ""            'global find sql
        '===================================
        '全局商品查找窗体，包含查找所有需要包含在产品中的商品
        frm_find = New frmDoc_Find
        If (frm_find Is Nothing) OrElse frm_find.IsDisposed Then
            Exit Sub
        End If

        frm_find.UC_find_windows_sp1.chkFind_py.Checked = False          '首字母查找取消
        ' The filter matches the 品名 column, and single quotes are doubled to keep the SQL literal
        ' intact: the text A'B gives 品名 like '%A''B%'.
        sql_global = sql_global & "  品名 like '%" & Replace(txtsoubh.Text, "'", "''") & "%'"

        frm_find.Set_Window_Work_State("单选")                       '设只能单选
        frm_find.Set_Window_Findsql(sql_global, True)      '卖出单据的商品只能是在库中的商品
        frm_find.BtnSelect_Sp_1.Visible = False                       '取消确定按钮
        frm_find.Pan_find.Visible = False                     '隐藏查询按扭面板
        frm_find.btntool.Visible = False

        frm_find.WindowState = FormWindowState.Normal
        ' The dialog is only shown for browsing; nothing is read back from it, and it is disposed
        ' as soon as it closes.
        frm_find.ShowDialog()
        frm_find.Dispose()
    End Sub

    '按品名中的内容替换
    Private Sub btnchgcpbh_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgcpbh_ok.Click
        If txtsoubh.Text = "" Then
            MessageBox.Show("请先录入原品名中包含的文字！")
            txtsoubh.Focus()
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim newname As String
            Dim oldname As String
            Dim i As Integer
            For i = 0 To Dgv_chg_rownum
                '更改当前行商品的品名
                oldname = DGV.Rows(Dgv_chg_row(i)).Cells("品名").Value
                ' Start 1 and count -1 replace every occurrence, and CompareMethod.Text ignores
                ' case: oldname "abc ABC" with search "abc" and new text "x" gives "x x".
                newname = Replace(oldname, txtsoubh.Text, txtnewbh.Text, 1, -1, CompareMethod.Text)
                CNmain.RunSql("update bookinfo set 品名='" & Replace(newname, "'", "''") & "' where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            ' The single log entry is written only after every row has been updated, because an
            ' exception jumps past it to the Catch.
            MyProg.Mdl_公共子程序.Sysrec_Add(Now, OC_Curr_Gh, "批理更改品名，原品名:" & txtsoubh.Text & ",新品名:" & txtnewbh.Text)

            MessageBox.Show("更改完成！")
        Catch ex As Exception
            ' The Catch resets the cursor before the message box is shown; Finally resets it again
            ' on every exit path.
            Me.Cursor = Cursors.Default
            MessageBox.Show("更改品名失败！" & vbNewLine & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DTPthrq_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPthrq.ValueChanged
        ' Keeps txtthrq in step with the picker, and btnchgthrq writes txtthrq verbatim, so
        ' OC_format_Date decides the text that is stored in 退货日期.
        txtthrq.Text = DTPthrq.Value.ToString(OC_format_Date)
    End Sub

    '更改退货日期
    Private Sub btnchgthrq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgthrq.Click
        Dim i As Integer
        Try
            For i = 0 To Dgv_chg_rownum
                '更改当前行商品的退货日期
                CNmain.RunSql("update bookinfo set 退货日期='" & Replace(txtthrq.Text, "'", "''") & "' where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbNewLine & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbNewLine & ex.Message)
            Exit Sub
        End Try
    End Sub

    '更改单位
    Private Sub btnchgdw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgdw.Click
        Dim i As Integer
        Try
            For i = 0 To Dgv_chg_rownum

                ' The combo text is written as given, so an empty combo stores an empty 单位.
                CNmain.RunSql("update bookinfo set 单位='" & Replace(cmbdw.Text, "'", "''") & "' where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbNewLine & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbNewLine & ex.Message)
            Exit Sub
        End Try
    End Sub

    '更改著作
    Private Sub btnchgzz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgzz.Click
        Dim i As Integer
        Try
            For i = 0 To Dgv_chg_rownum

                CNmain.RunSql("update bookinfo set 著作='" & Replace(cmbzz.Text, "'", "''") & "' where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
            Next
            MsgBox("操作完成！" & vbNewLine & "修改了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbNewLine & ex.Message)
            Exit Sub
        End Try
    End Sub

    '重新计算零售折扣 -- 零售价取整数后
    Private Sub btnchg_re_cmp_lszk_qz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_re_cmp_lszk_qz.Click
        Try
            Dim sp As Class_SP
            Dim bkid As Long
            Dim dj As Decimal
            Dim i As Integer
            Dim lszk As Decimal
            Dim lsj As Decimal
            Dim lsj_int As Integer
            Dim new_lszk As Decimal
            ' The inner Try reports the failure and leaves the handler, while the outer Finally
            ' always restores the cursor.
            Try
                sp = New Class_SP
                Me.Cursor = Cursors.WaitCursor
                For i = 0 To Dgv_chg_rownum
                    bkid = DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value
                    ' The unit price and the retail discount are looked up through Class_SP by
                    ' bkid, not read from the grid cells.
                    dj = sp.Get_Sp_Dj(bkid)
                    lszk = sp.Get_Sp_zk(bkid, "零售折扣")
                    '计算零售价
                    lsj = dj * lszk
                    '零售价取整
                    lsj_int = Convert.ToInt32(Int(lsj))
                    ' Int floors the retail price: dj 25 and lszk 0.85 give lsj 21.25, so lsj_int
                    ' is 21 and the new discount is 21/25 = 0.84, formatted by OC_format_ZK_Xsd. A
                    ' zero dj would divide by zero, and a floored price of 0 (for example 0.6)
                    ' would zero the discount, so both cases are skipped.
                    If dj = 0 Or lsj_int = 0 Then GoTo int_next
                    '重新计算零售折扣
                    new_lszk = (lsj_int / dj).ToString(OC_format_ZK_Xsd)
                    '更新零售折扣
                    CNmain.RunSql("update bookinfo set 零售折扣=" & new_lszk & " where bkid=" & DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value)
int_next:
                Next
                MyProg.Mdl_公共子程序.Sysrec_Add(Now, OC_Curr_Gh, "批理更改零售折扣(零售价取整后重算零售折扣)")
                MessageBox.Show("更改完成！")
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show("更改零售折扣失败！" & vbNewLine & ex.Message)
                Exit Sub
            End Try

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '选择要更改的商品
    Private Sub select_sp()
        Dim Rsl As Integer
        ' With no data source, or without a bkid column, nothing can be targeted, so the form
        ' closes itself.
        If DGV.DataSource Is Nothing Then
            MessageBox.Show("表格中没有商品可以更改！")
            Me.Close()
            Exit Sub
        End If

        If Check_DGV_ColName_Exist_Flag(DGV, "bkid") = False Then
            MessageBox.Show("表格中没有商品可以更改！")
            Me.Close()
            Exit Sub
        End If

        Rsl = Select_Sp_Proc(False)
        ' -1 means an empty grid and 2 is DialogResult.Cancel; both close the form. 1 (OK) selects
        ' the chosen rows, and any other result means all goods.
        If Rsl = 2 Or Rsl = -1 Then
            Me.Close()
            Exit Sub
        ElseIf Rsl = 1 Then
            '更改选中的商品
            select_row_flag = True
        Else
            '更改所有商品
            select_row_flag = False
        End If
    End Sub

    '选择所有商品还是选中商品
    Private Function Select_Sp_Proc(ByVal Prompt_Flag As Boolean) As Integer
        ' select_sp passes False, so an empty grid closes the form without this message.
        If DGV.Rows Is Nothing Then
            If Prompt_Flag Then MessageBox.Show("表格中没有商品可以更改!")
            Return -1
        End If
        If DGV.Rows.Count = 0 Then
            If Prompt_Flag Then MessageBox.Show("表格中没有商品可以更改!")
            Return -1
        End If
        '=======================================
        '询问是否更改选中的行
        Dim frmsel As Frmselect_window
        frmsel = New Frmselect_window
        frmsel.btnall.Text = "所有商品"
        frmsel.btnselect.Text = "选中的商品"
        ' The DialogResult chosen in Frmselect_window is returned as its integer value, which
        ' select_sp compares with 1 and 2.
        Dim sel_result As Integer = frmsel.ShowDialog()
        frmsel.Dispose()
        Return sel_result
    End Function

    ''' <summary>
    ''' A last row whose bkid is Nothing or 0 counts as a totals row. Any exception, such as an
    ''' empty grid giving index -1, shows a message and returns False.
    ''' </summary>
    Private Function Check_Dgv_Last_Row_Is_SumRow_FLag() As Boolean
        Try
            If DGV.Rows(DGV.Rows.Count - 1).Cells("bkid").Value Is Nothing Then
                Return True
            End If
            If DGV.Rows(DGV.Rows.Count - 1).Cells("bkid").Value = 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            MessageBox.Show("检查最后是否为合计行，失败！" & vbNewLine & ex.Message)
            Return False
        End Try
    End Function

    Private Sub btnkw_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_add.Click
        Dim kw_frm As frmkw_info
        Dim dg As DialogResult
        Dim i As Integer
        kw_frm = New frmkw_info(True)
        dg = kw_frm.ShowDialog()
        If dg = Windows.Forms.DialogResult.OK Then
            ' The handler needs a non-empty Ret_ckname and a non-Nothing Ret_kwmc, and it applies
            ' only the first name, Ret_kwmc(0).
            If kw_frm.Ret_ckname = "" Then Exit Sub
            If IsNothing(kw_frm.Ret_kwmc) Then Exit Sub
            Try
                For i = 0 To Dgv_chg_rownum
                    '添加当前行商品的库位
                    Dim sp() As Long
                    ' Each goods item is wrapped in its own one-element array, so SP_add_kwmc is
                    ' called once per row.
                    ReDim sp(0)
                    sp(0) = DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value
                    class_kw.SP_add_kwmc(sp, kw_frm.Ret_kwmc(0), True)
                Next
                MsgBox("操作完成！" & vbNewLine & "添加了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品的库位", MsgBoxStyle.Information)
            Catch ex As Exception
                MessageBox.Show("更改失败！" & vbNewLine & ex.Message)
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub btnkw_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_del.Click
        Dim kwmc As String
        Dim i As Integer

        kwmc = ""
        ' InputBox returns an empty string both on Cancel and for empty input, so either one ends
        ' the handler.
        kwmc = InputBox("请输入要删除的库位名称:", "删除库位", "")
        If kwmc = "" Then Exit Sub

        ' Only an explicit No stops the deletion; any other answer continues.
        If MessageBox.Show("您确认要将商品的库位: " & "【" & kwmc & "】" & "删除吗?", "删除库位", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        ' This loop has no Try, so an exception from SP_del_kwmc stops the remaining rows and the
        ' summary message is not shown.
        For i = 0 To Dgv_chg_rownum
            '删除当前行商品的库位
            Dim sp() As Long
            ReDim sp(0)
            sp(0) = DGV.Rows(Dgv_chg_row(i)).Cells("bkid").Value
            class_kw.SP_del_kwmc(sp, kwmc, False)
        Next
        MsgBox("操作完成！" & vbNewLine & "删除了 " & (Dgv_chg_rownum + 1).ToString & " 行的商品的库位", MsgBoxStyle.Information)
    End Sub

    '管理库位
    Private Sub btnkwgl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkwgl.Click
        Dim kw_frm As frmkw_info
        ' The False argument opens the same storage-location form used by the add button, here
        ' shown only for management, with no result read back.
        kw_frm = New frmkw_info(False)
        If (kw_frm Is Nothing) OrElse kw_frm.IsDisposed Then
            Exit Sub
        End If
        kw_frm.ShowDialog()
    End Sub

End Class
