' Records how much of each transfer line (one 转仓单 row, keyed by document number plus bkid) was
' received and how much was rejected. A single focused row can be given explicit quantities, or
' all selected rows can be fully received or fully rejected in one action. Every path fills one
' _Zc_rec_nojs per line and passes it to Zc_Chg_SL, then reruns the edited grid's query through
' Find_zr_sp or Find_all_sp. In the bulk paths, the grid's display-mode option decides how rows
' are gathered. In document mode, the selected document numbers are expanded to all their lines by
' a query; otherwise Get_Select_Dgv_Zc_Zr_info fills the shared Ret* arrays and selectnum, which
' the bulk loops then read. Option Compare Text makes string comparisons here, such as djbh = ""
' and the Select Case on grid names, ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJ

Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form

    '查找用到的SQL语句变量
    '选中的条码个数用到的测试

    Private Sub WriteSL(ByRef DGV As DataGridView)
        ' Works on the focused row only and writes nothing unless received plus rejected equals
        ' the transfer quantity read by ZCD_Get_sl. For example, transfer 10 with received 7 and
        ' rejected 3 passes, while 7 and 2 is refused with a message.
        Try
            Dim djbh As String = ""
            Dim bkid As Long = 0

            Dim Sp_Mc_Str As String = ""

            ' CurrentRow is the focused row, not the selection, so a multi-row selection still
            ' edits just this one line.
            If DGV.CurrentRow Is Nothing Then
                MessageBox.Show("请先选择表格中要修改的商品")
                Exit Sub
            End If
            '得到表格中的单据编号===================================================================================
            djbh = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("单据编号").Value.ToString)
            Sp_Mc_Str = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("品名").Value.ToString)
            '得到表格中的bkid===================================================================================
            bkid = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value)

            '判断单据编号或单据编号不存在的情况
            If djbh = "" Or bkid = 0 Then Exit Sub

            ' The dialog is opened with the line's key; a row whose document number is empty or
            ' whose bkid is 0 has already left silently above.
            Dim f As New frmkczc_input_recsl_jssl(djbh, bkid)
            '如果是不接收，退出
            If f.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If

            Dim recsl As Decimal = 0
            ' Non-numeric input stays 0 instead of raising, so an empty box counts as zero in the
            ' sum check below; numeric text is converted implicitly to Decimal.
            If IsNumeric(f.txtrecsl.Text) Then recsl = f.txtrecsl.Text

            Dim nojssl As Decimal = 0
            If IsNumeric(f.txtnojssl.Text) Then nojssl = f.txtnojssl.Text

            Dim cp_zc_info As New _Zc_rec_nojs
            '获取转仓数量
            If Not ZCD_Get_sl(djbh, bkid, cp_zc_info) Then
                Exit Sub
            End If

            '判断总接收、拒收数量
            If (recsl + nojssl) <> cp_zc_info.ZCSL Then
                ' SqlStr is not declared in this method, so building the message overwrites
                ' whatever it held before.
                SqlStr = "接收数量 + 拒收数量 不等于 转仓数量,操作失败!"
                SqlStr = SqlStr & vbCrLf & vbCrLf & "转仓单号:" & djbh & " , 商品:" & Sp_Mc_Str
                SqlStr = SqlStr & vbCrLf & "转仓数量:" & cp_zc_info.ZCSL.ToString(OC_format_Num)
                SqlStr = SqlStr & vbCrLf & "接收数量:" & recsl.ToString(OC_format_Num)
                SqlStr = SqlStr & vbCrLf & "拒收数量:" & nojssl.ToString(OC_format_Num)
                MessageBox.Show(SqlStr)
                Exit Sub
            End If

            ' Both quantities are written together, each with its own time from its date picker
            ' and its own remark, and with OC_Curr_Gh as the operator.
            Dim st_zc_rec_nojs As New _Zc_rec_nojs()
            st_zc_rec_nojs.djbh = djbh
            st_zc_rec_nojs.bkid = bkid
            st_zc_rec_nojs.recsl_Flag = True
            st_zc_rec_nojs.recsl = recsl
            st_zc_rec_nojs.recsj_text = f.dtprecsj.Value.ToString(OC_format_DateTime)
            st_zc_rec_nojs.recbz = f.cmbrecbz.Text
            st_zc_rec_nojs.nojssl_Flag = True
            st_zc_rec_nojs.nojssl = nojssl
            st_zc_rec_nojs.nojssj_text = f.dtpnojssj.Value.ToString(OC_format_DateTime)
            st_zc_rec_nojs.nojsbz = f.cmbnojsbz.Text
            st_zc_rec_nojs.RecNojs_Gh = OC_Curr_Gh

            Zc_Chg_SL(st_zc_rec_nojs)
            ' Only the grid that was edited is requeried; a grid with any other name is not
            ' refreshed.
            Select Case DGV.Name
                Case dgv_zr.Name
                    Find_zr_sp("sql", "")
                Case dgv_all.Name
                    Find_all_sp("sql", "")
            End Select
        Catch ex As Exception
            MessageBox.Show("填写接收、拒收数量失败！" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Collects the selected rows into parallel Ret* arrays indexed 0 to selectnum. selectnum
    ''' starts at -1, and rows with bkid 0 or an empty document number are skipped. For example,
    ''' three selected rows where one has bkid 0 end with selectnum 1 and arrays of length 2.
    ''' </summary>
    Private Function Get_Select_Dgv_Zc_Zr_info(ByRef DGV As DataGridView) As Boolean
        selectnum = -1
        Dim bkid As Long
        Dim djbh As String
        Dim Date_txt As String

        For Each row As DataGridViewRow In DGV.SelectedRows
            bkid = OC_DbFiledVal_Ret_LongVal(row.Cells("bkid").Value)
            djbh = OC_DbFiledVal_Ret_StrVal(row.Cells("单据编号").Value)
            Date_txt = OC_DbFiledVal_Ret_DateVal(row.Cells("日期").Value)

            If bkid <> 0 And djbh <> "" Then
                selectnum = selectnum + 1
                ' ReDim Preserve grows every array by one and keeps earlier entries, so index i
                ' refers to the same row in all six arrays.
                ReDim Preserve Rettxm(selectnum)
                ReDim Preserve Retmc(selectnum)
                ReDim Preserve Retbkid(selectnum)
                ReDim Preserve Retdjbh(selectnum)
                ReDim Preserve RetZCSL(selectnum)
                ReDim Preserve Retdate(selectnum)

                Rettxm(selectnum) = OC_DbFiledVal_Ret_StrVal(row.Cells("条形码").Value)
                Retmc(selectnum) = OC_DbFiledVal_Ret_StrVal(row.Cells("品名").Value)
                Retbkid(selectnum) = bkid
                Retdjbh(selectnum) = djbh
                RetZCSL(selectnum) = OC_DbFiledVal_Ret_DecimalVal(row.Cells("数量").Value)
                Retdate(selectnum) = Date_txt

                ' A failed date check returns False at once, and the arrays keep the rows gathered
                ' so far, including this one. Callers treat False as abort and do not read them.
                If Not Check_JZ_Date(Date_txt) Then Return False
            End If
        Next

        ' The message is shown only when no usable row was found, not when the date check failed.
        If selectnum = -1 Then
            MsgBox("请先选择表格中的商品！", MsgBoxStyle.Information)
            Get_Select_Dgv_Zc_Zr_info = False
        Else
            Get_Select_Dgv_Zc_Zr_info = True
        End If
    End Function

    Private Sub btnrec_select_sp_zr_Click(sender As Object, e As EventArgs) Handles btnrec_select_sp_zr.Click
        Rec_select_sp_zr(dgv_zr)
    End Sub

    Private Sub 选中商品全部接收ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 选中商品全部接收ToolStripMenuItem.Click
        Rec_select_sp_zr(dgv_all)
    End Sub
    ''' <summary>
    ''' Marks the selected lines as fully received: the received quantity is the whole transfer
    ''' quantity, the rejected quantity is 0, and one remark chosen by the user applies to every
    ''' line.
    ''' </summary>
    Private Sub Rec_select_sp_zr(ByRef DGV As DataGridView)
        Dim dread As OleDb.OleDbDataReader = Nothing

        Dim Is_Dj_Dispmode As Boolean = False
        Try
            ' The display mode is read from the option button belonging to whichever grid was
            ' passed in.
            Select Case DGV.Name
                Case dgv_zr.Name
                    If Optdispmode_zr_dj.Checked = True Then
                        Is_Dj_Dispmode = True
                    Else
                        Is_Dj_Dispmode = False
                    End If
                Case dgv_all.Name
                    If Optdispmode_all_dj.Checked = True Then
                        Is_Dj_Dispmode = True
                    Else
                        Is_Dj_Dispmode = False
                    End If
            End Select

            If Is_Dj_Dispmode = True Then
                Dim cp_sl() As String = Nothing
                ' Select_Dgv_Rows fills cp_sl with the 单据编号 values of the selection; False ends
                ' the action before the remark prompt.
                If Not Select_Dgv_Rows(DGV, "单据编号", cp_sl, False, False, True, False) Then Exit Sub

                Dim fselectcmb As New frmselect_cmb
                fselectcmb.lbmc.Text = "接收备注:"
                fselectcmb.cmbmc.DropDownStyle = ComboBoxStyle.DropDown
                Fill_Ywdjbz(fselectcmb.cmbmc)
                If fselectcmb.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' One timestamp is taken before the loop, so every line of every document gets the
                ' same receive time.
                Dim tmp_date As Date = Now

                For i As Integer = 0 To cp_sl.GetUpperBound(0)
                    ' RunSql assigns dread by reference, so the reader from the previous document
                    ' is closed before the variable is reused.
                    If Not IsNothing(dread) Then dread.Close()
                    ' Single quotes are doubled so the number stays inside the SQL literal; A'1
                    ' becomes 'A''1'.
                    CNmain.RunSql("select 单据编号,bkid,数量 from 转仓单 where 单据编号='" & Replace(cp_sl(i), "'", "''") & "'", dread)
                    Do While dread.Read
                        Dim cp_zc_rec_nojs As New _Zc_rec_nojs()
                        cp_zc_rec_nojs.djbh = cp_sl(i)
                        ' bkid and 数量 come from the database rows for the document, not from the
                        ' grid, so lines that are not shown are included too.
                        cp_zc_rec_nojs.bkid = dread("bkid")
                        cp_zc_rec_nojs.recsl_Flag = True
                        cp_zc_rec_nojs.recsl = dread("数量")
                        cp_zc_rec_nojs.recsj_text = tmp_date.ToString(OC_format_DateTime)
                        cp_zc_rec_nojs.recbz = fselectcmb.cmbmc.Text
                        cp_zc_rec_nojs.nojssl_Flag = True
                        cp_zc_rec_nojs.nojssl = 0
                        cp_zc_rec_nojs.nojssj_text = ""
                        cp_zc_rec_nojs.nojsbz = ""
                        cp_zc_rec_nojs.RecNojs_Gh = OC_Curr_Gh
                        Zc_Chg_SL(cp_zc_rec_nojs)
                    Loop
                Next
            Else
                ' In line mode, the Ret* arrays filled by this call drive the loop below.
                If Not Get_Select_Dgv_Zc_Zr_info(DGV) Then Exit Sub

                Dim fselectcmb As New frmselect_cmb
                fselectcmb.lbmc.Text = "接收备注:"
                fselectcmb.cmbmc.DropDownStyle = ComboBoxStyle.DropDown
                Fill_Ywdjbz(fselectcmb.cmbmc)
                If fselectcmb.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' After a successful call, the upper bound of Retdjbh equals selectnum, so each
                ' collected row is written once.
                For i As Integer = 0 To Retdjbh.GetUpperBound(0)

                    Dim cp_zc_rec_nojs As New _Zc_rec_nojs()

                    cp_zc_rec_nojs.djbh = Retdjbh(i)
                    cp_zc_rec_nojs.bkid = Retbkid(i)
                    cp_zc_rec_nojs.recsl_Flag = True
                    cp_zc_rec_nojs.recsl = RetZCSL(i)
                    ' Now is read per record, so times can differ slightly between lines, unlike
                    ' document mode.
                    cp_zc_rec_nojs.recsj_text = Now.ToString(OC_format_DateTime)
                    cp_zc_rec_nojs.recbz = fselectcmb.cmbmc.Text
                    cp_zc_rec_nojs.nojssl_Flag = True
                    cp_zc_rec_nojs.nojssl = 0
                    cp_zc_rec_nojs.nojssj_text = ""
                    cp_zc_rec_nojs.nojsbz = ""
                    cp_zc_rec_nojs.RecNojs_Gh = OC_Curr_Gh
                    Zc_Chg_SL(cp_zc_rec_nojs)
                Next
            End If
            Select Case DGV.Name
                Case dgv_zr.Name
                    Find_zr_sp("sql", "")
                Case dgv_all.Name
                    Find_all_sp("sql", "")
            End Select
        Catch ex As Exception
            MessageBox.Show("接收失败！" & vbCrLf & ex.Message)
        Finally
            ' Finally also runs on the Exit Sub paths inside Try, so the last reader is always
            ' closed.
            If Not IsNothing(dread) Then dread.Close()
        End Try
    End Sub

    Private Sub btnnojs_select_sp_zr_Click(sender As Object, e As EventArgs) Handles btnnojs_select_sp_zr.Click
        Nojs_select_sp_zr(dgv_zr)
    End Sub

    Private Sub 选中商品全部拒收ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 选中商品全部拒收ToolStripMenuItem.Click
        Nojs_select_sp_zr(dgv_all)
    End Sub

    ''' <summary>
    ''' Mirrors the receive action with the roles swapped: the rejected quantity is the whole
    ''' transfer quantity, received is 0 with an empty time and remark, and the prompt asks for a
    ''' rejection reason.
    ''' </summary>
    Private Sub Nojs_select_sp_zr(ByRef DGV As DataGridView)
        Dim dread As OleDb.OleDbDataReader = Nothing

        Dim Is_Dj_Dispmode As Boolean = False
        Try
            Select Case DGV.Name
                Case dgv_zr.Name
                    If Optdispmode_zr_dj.Checked = True Then
                        Is_Dj_Dispmode = True
                    Else
                        Is_Dj_Dispmode = False
                    End If
                Case dgv_all.Name
                    If Optdispmode_all_dj.Checked = True Then
                        Is_Dj_Dispmode = True
                    Else
                        Is_Dj_Dispmode = False
                    End If
            End Select

            If Is_Dj_Dispmode = True Then
                Dim cp_sl() As String = Nothing
                If Not Select_Dgv_Rows(DGV, "单据编号", cp_sl, False, False, True, False) Then Exit Sub

                Dim fselectcmb As New frmselect_cmb
                fselectcmb.lbmc.Text = "拒收原因:"
                fselectcmb.cmbmc.DropDownStyle = ComboBoxStyle.DropDown
                Fill_Ywdjbz(fselectcmb.cmbmc)
                If fselectcmb.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' A shared timestamp is used for all rejected lines, as in the receive path.
                Dim tmp_date As Date = Now

                For i As Integer = 0 To cp_sl.GetUpperBound(0)
                    If Not IsNothing(dread) Then dread.Close()
                    ' Same expansion of each document number to its lines, with quotes doubled
                    ' inside the literal.
                    CNmain.RunSql("select 单据编号,bkid,数量 from 转仓单 where 单据编号='" & Replace(cp_sl(i), "'", "''") & "'", dread)
                    Do While dread.Read
                        Dim cp_zc_rec_nojs As New _Zc_rec_nojs()
                        cp_zc_rec_nojs.djbh = cp_sl(i)
                        cp_zc_rec_nojs.bkid = dread("bkid")
                        cp_zc_rec_nojs.recsl_Flag = True
                        cp_zc_rec_nojs.recsl = 0
                        cp_zc_rec_nojs.recsj_text = ""
                        cp_zc_rec_nojs.recbz = ""
                        cp_zc_rec_nojs.nojssl_Flag = True
                        cp_zc_rec_nojs.nojssl = dread("数量")
                        cp_zc_rec_nojs.nojssj_text = tmp_date.ToString(OC_format_DateTime)
                        cp_zc_rec_nojs.nojsbz = fselectcmb.cmbmc.Text
                        cp_zc_rec_nojs.RecNojs_Gh = OC_Curr_Gh
                        Zc_Chg_SL(cp_zc_rec_nojs)
                    Loop
                Next
            Else
                ' Uses the same row collection and date check as the receive action before asking
                ' for the reason.
                If Not Get_Select_Dgv_Zc_Zr_info(DGV) Then Exit Sub

                Dim fselectcmb As New frmselect_cmb
                fselectcmb.lbmc.Text = "拒收原因:"
                fselectcmb.cmbmc.DropDownStyle = ComboBoxStyle.DropDown
                Fill_Ywdjbz(fselectcmb.cmbmc)
                If fselectcmb.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                For i As Integer = 0 To Retdjbh.GetUpperBound(0)

                    Dim cp_zc_rec_nojs As New _Zc_rec_nojs()

                    cp_zc_rec_nojs.djbh = Retdjbh(i)
                    cp_zc_rec_nojs.bkid = Retbkid(i)
                    cp_zc_rec_nojs.recsl_Flag = True
                    cp_zc_rec_nojs.recsl = 0
                    cp_zc_rec_nojs.recsj_text = ""
                    cp_zc_rec_nojs.recbz = ""
                    cp_zc_rec_nojs.nojssl_Flag = True
                    cp_zc_rec_nojs.nojssl = RetZCSL(i)
                    ' The rejection time is taken per record; the receive time is left empty.
                    cp_zc_rec_nojs.nojssj_text = Now.ToString(OC_format_DateTime)
                    cp_zc_rec_nojs.nojsbz = fselectcmb.cmbmc.Text
                    cp_zc_rec_nojs.RecNojs_Gh = OC_Curr_Gh
                    Zc_Chg_SL(cp_zc_rec_nojs)
                Next
            End If
            Select Case DGV.Name
                Case dgv_zr.Name
                    Find_zr_sp("sql", "")
                Case dgv_all.Name
                    Find_all_sp("sql", "")
            End Select
        Catch ex As Exception
            ' The failure message uses the same wording as the receive action.
            MessageBox.Show("接收失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(dread) Then dread.Close()
        End Try
    End Sub

End Class
