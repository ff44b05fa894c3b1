' Runs four retail-counter actions on the sale grid DGV: a whole-order discount, suspending the
' current sale, recalling a suspended sale, and reprinting receipts. Suspend and recall share the
' _JYGQ_REC record. Suspend copies each row's bkid, quantity, price, discount and activity fields,
' plus header values, into it and saves it through JYGQ_save. Recall reads it back with
' JYGQ_read_simp and rebuilds the rows through Add_row. Both refresh Str_Jygq_Num from
' Read_Jygq_RecNum, and Option Compare Text makes string tests such as the empty activity-type
' check case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after the new discount has been applied to the grid. It returns False if
    ''' the staff check is refused, a dialog is cancelled or any step throws; a throw also shows a
    ''' message box.
    ''' </summary>
    Private Function Chg_JYZK() As Boolean
        Dim frmZk As frmqt_chg_zdzk = Nothing
        Dim oldJe, oldSl, newZk As Decimal
        Dim frmPwd As frmenter = Nothing
        Dim row As DataGridViewRow
        Try
            ' Staff without the 交易折扣 right must get an OK from the frmenter dialog before going
            ' on.
            If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("交易折扣", False, "") Then
                frmPwd = New frmenter("交易折扣")
                If Not (frmPwd.ShowDialog() = DialogResult.OK) Then
                    Return False
                End If
            End If
            ' The dialog starts from the current order discount; a non-numeric txtjyzk makes CDec
            ' throw, which the Catch turns into a False return.
            frmZk = New frmqt_chg_zdzk(CDec(txtjyzk.Text))
            If Not (frmZk.ShowDialog() = DialogResult.OK) Then
                Return False
            End If
            newZk = CDec(frmZk.txtzk.Text)
            ' The log line is built before txtjyzk is overwritten, so it still holds the old
            ' discount.
            If Mdl_全局变量.LOA_Int_Qtls_Sysrec_ALL = 1 Then MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "前台零售-整单打折,原折扣:" & txtjyzk.Text & ",新折扣:" & newZk.ToString(Mdl_全局变量.OC_format_ZK_Xsd))
            txtjyzk.Text = newZk.ToString(Mdl_全局变量.OC_format_ZK_Xsd)
            For Each row In DGV.Rows
                ' Only rows with no activity type are rediscounted; rows under a promotion keep
                ' their own discount.
                If row.Cells("活动类型").Value.ToString() = "" Then
                    oldSl = CDec(row.Cells("数量").Value)
                    oldJe = CDec(row.Cells("金额").Value)
                    ' newZk is reset from txtjyzk on every row because the floor below may have
                    ' raised it for an earlier row. With an order discount of 0.8, a row whose
                    ' minimum is 0.9 gets 0.9, and the next row with minimum 0.7 gets 0.8 again.
                    newZk = CDec(txtjyzk.Text)
                    If newZk < row.Cells("最低零售折扣").Value Then newZk = CDec(row.Cells("最低零售折扣").Value)
                    ' The old discount is read from the cell before the next line overwrites it,
                    ' so the exception record keeps both old and new values.
                    abort_dj.Mdl_异常结算单据.insert(Mdl_全局变量.YwDj_Type.Lsd, txtdjbh.Text, CLng(row.Cells("bkid").Value), CDec(row.Cells("折扣").Value), newZk, "整单折扣:" & txtjyzk.Text)
                    row.Cells("折扣").Value = newZk
                    ' The amount is price × quantity × new discount passed through je_to_zero; for
                    ' example, 50 × 2 × 0.9 gives 90 before that rounding.
                    row.Cells("金额").Value = MyDJ.Mdl_金额_收款单_付款单.je_to_zero(CDec(row.Cells("单价").Value * row.Cells("数量").Value * row.Cells("折扣").Value))
                    ' Commission is recomputed from the new amount times the row's commission
                    ' points.
                    row.Cells("提成金额").Value = row.Cells("金额").Value * row.Cells("提成点数").Value
                    ' Passes mode 3 together with the quantity and amount captured before this row
                    ' was changed.
                    JE_Row_Chg(3, row, oldSl, oldJe)
                End If
            Next
            MyDevice.Mdl_硬件接口.Pd_Disp("总计", "", 0D, CDec(txthjje.Text), 0D)
            txtbhtm.Focus()
            Return True
        Catch ex As Exception
            MessageBox.Show("整单打折失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If frmZk IsNot Nothing Then frmZk.Dispose()
            If frmPwd IsNot Nothing Then frmPwd.Dispose()
            txtbhtm.Focus()
        End Try
    End Function

    ''' <summary>
    ''' Suspends the current sale; it does nothing on an empty grid, and any exception is swallowed
    ''' without a message.
    ''' </summary>
    Private Sub btnjygq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjygq.Click, MnuJygq.Click
        Dim frmGq As frmqt_jygq = Nothing
        Dim recNum As Long
        Dim rec As MyQTLS.Mdl_QTLS._JYGQ_REC
        Dim frmPwd As frmenter = Nothing
        Dim i As Integer
        Try
            If DGV.Rows.Count = 0 Then
                MessageBox.Show("没有交易信息需要挂起！")
                Exit Sub
            End If
            If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("零售_交易挂起", False, "") Then
                frmPwd = New frmenter("零售_交易挂起")
                If Not (frmPwd.ShowDialog() = DialogResult.OK) Then
                    Exit Sub
                End If
            End If
            ' Answering No leaves the sale untouched.
            If MessageBox.Show("您确认要将当前窗口的记录挂起吗?" & vbCrLf & vbCrLf & "可以使用【挂起取出】的功能导入回来" & vbCrLf & vbCrLf & "挂起的记录会一直保存,直至使用了【挂起取出】才会清除!", "交易挂起", MessageBoxButtons.YesNo) = DialogResult.No Then
                Exit Sub
            End If
            frmGq = New frmqt_jygq
            frmGq.lbhjje.Text = txthjje.Text
            frmGq.lbhjsl.Text = txthjsl.Text
            If Not (frmGq.ShowDialog() = DialogResult.OK) Then
                Exit Sub
            End If
            rec = New MyQTLS.Mdl_QTLS._JYGQ_REC
            ' The upper bound Count - 1 gives one slot per grid row; Count is at least 1 because
            ' of the check above.
            ReDim rec.Add_Row_Field(DGV.Rows.Count - 1)
            For i = 0 To DGV.Rows.Count - 1
                rec.Add_Row_Field(i).Bkid = CLng(DGV.Rows(i).Cells("bkid").Value)
                rec.Add_Row_Field(i).sl = CDec(DGV.Rows(i).Cells("数量").Value)
                rec.Add_Row_Field(i).Dj = CDec(DGV.Rows(i).Cells("单价").Value)
                rec.Add_Row_Field(i).Zk = CDec(DGV.Rows(i).Cells("折扣").Value)
                rec.Add_Row_Field(i).HDname = CStr(DGV.Rows(i).Cells("活动名称").Value)
                rec.Add_Row_Field(i).HDtype = CStr(DGV.Rows(i).Cells("活动类型").Value)
            Next
            rec.Gdstorename = Mdl_全局变量.OC_Curr_StoreName
            rec.Gdjqbh = Mdl_全局变量.OC_Curr_jqbh
            rec.Khmc = frmGq.txtkhmc.Text
            rec.Soudjbh = frmGq.txtsoudjbh.Text
            rec.Gdbz = frmGq.cmbbz.Text
            ' The intended pickup date comes from the suspend dialog's date picker.
            rec.Qdrq = frmGq.DTPrq1.Value
            rec.rq = Now
            rec.hjsl = CDec(txthjsl.Text)
            rec.hjje = CDec(txthjje.Text)
            rec.hykh = lbhykh.Text
            rec.hy_info = lbhy_info.Text
            rec.ck = cmbck.Text
            rec.djbz = cmbdjbz.Text
            rec.th_flag = TH_Flag
            rec.ywy = cmbywy.Text
            rec.jyzk = CDec(txtjyzk.Text)
            rec.gh = txtgh.Text
            ' If the save fails, the grid is kept and nothing is cleared.
            If Not MyQTLS.Mdl_QTLS.JYGQ_save(rec) Then
                Exit Sub
            End If
            If Mdl_全局变量.LOA_Int_Qtls_Sysrec_ALL = 1 Then MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "前台零售-挂单")
            recNum = MyQTLS.Mdl_QTLS.Read_Jygq_RecNum(Mdl_全局变量.OC_Curr_StoreName, Mdl_全局变量.OC_Curr_jqbh)
            Str_Jygq_Num = "有" & recNum.ToString() & "笔挂单"
            ' The grid is cleared only after a successful save and a refreshed count.
            Clear_Val(False)
        Catch ex As Exception
        Finally
            If frmGq IsNot Nothing Then frmGq.Dispose()
            If frmPwd IsNot Nothing Then frmPwd.Dispose()
            ' Focus is set only when the form is shown and the barcode box is usable. And is not
            ' short-circuit, so all three properties are read.
            If Me.Visible And txtbhtm.Enabled And txtbhtm.Visible Then txtbhtm.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Recalls a suspended sale into the grid and asks first if entered rows would be discarded.
    ''' </summary>
    Private Sub btnjytc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjytc.Click, Mnujytc.Click
        Dim frmTc As frmqt_jytc = Nothing
        Dim recNum As Long
        Dim rec As MyQTLS.Mdl_QTLS._JYGQ_REC
        Dim recNumCancel As Long
        Dim i As Integer
        Try
            If DGV.Rows.Count > 0 Then
                If MessageBox.Show("当前已有商品录入，弹出交易操作会将这些录入清除，您确认要弹出吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                    Exit Sub
                End If
            End If
            frmTc = New frmqt_jytc
            ' Even on cancel, the pending-count text is refreshed.
            If Not (frmTc.ShowDialog() = DialogResult.OK) Then
                recNumCancel = MyQTLS.Mdl_QTLS.Read_Jygq_RecNum(Mdl_全局变量.OC_Curr_StoreName, Mdl_全局变量.OC_Curr_jqbh)
                Str_Jygq_Num = "有" & recNumCancel.ToString() & "笔挂单"
                Exit Sub
            End If
            ' An empty number means nothing was picked; the method leaves before the grid is
            ' cleared.
            If frmTc.TC_REC_djbh = "" Then
                Exit Sub
            End If
            ' The grid is cleared before the read, so if JYGQ_read_simp fails the earlier entries
            ' are already gone.
            Clear_Val(False)
            rec = New MyQTLS.Mdl_QTLS._JYGQ_REC
            If Not MyQTLS.Mdl_QTLS.JYGQ_read_simp(frmTc.TC_REC_djbh, True, rec) Then
                Exit Sub
            End If
            frmTc.Dispose()
            TH_Flag = rec.th_flag
            lbhykh.Text = rec.hykh
            lbhy_info.Text = rec.hy_info
            cmbck.Text = rec.ck
            cmbdjbz.Text = rec.djbz
            cmbywy.Text = rec.ywy
            txtjyzk.Text = rec.jyzk.ToString(Mdl_全局变量.OC_format_ZK_Xsd)
            ' Rows are rebuilt in the stored order, from index 0 to the array's upper bound.
            For i = 0 To rec.Add_Row_Field.GetUpperBound(0)
                Add_row(rec.Add_Row_Field(i), False, True, False)
            Next
            If Mdl_全局变量.LOA_Int_Qtls_Sysrec_ALL = 1 Then MyProg.Mdl_公共子程序.Sysrec_Add(Now, Mdl_全局变量.OC_Curr_Gh, "前台零售-取单")
            recNum = MyQTLS.Mdl_QTLS.Read_Jygq_RecNum(Mdl_全局变量.OC_Curr_StoreName, Mdl_全局变量.OC_Curr_jqbh)
            Str_Jygq_Num = "有" & recNum.ToString() & "笔挂单"
        Catch ex As Exception
        Finally
            If frmTc IsNot Nothing Then frmTc.Dispose()
            If Me.Visible And txtbhtm.Enabled And txtbhtm.Visible Then txtbhtm.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Reprints receipts chosen in frmqt_RePrn, which is seeded with the current document number.
    ''' </summary>
    Private Sub BtnRe_Prn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRe_Prn.Click, MnuRe_Prn.Click
        Dim frmRePrn As frmqt_RePrn = Nothing
        Dim frmPwd As frmenter = Nothing
        Dim idx As Integer
        Try
            If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("零售_重复打印小票", False, "") Then
                frmPwd = New frmenter("零售_重复打印小票")
                If Not (frmPwd.ShowDialog() = DialogResult.OK) Then
                    Exit Sub
                End If
            End If
            frmRePrn = New frmqt_RePrn(txtdjbh.Text)
            If Not (frmRePrn.ShowDialog() = DialogResult.OK) Then
                Exit Sub
            End If
            ' Each selected number is printed once; when LOC_Int_prn_2lsdj is nonzero, each is
            ' printed a second time with the last flag set to True.
            For idx = 0 To frmRePrn.RePRN_DJBH.GetUpperBound(0)
                Prn_Dj(frmRePrn.RePRN_DJBH(idx), 1, False, "", False, False)
                If Mdl_全局变量.LOC_Int_prn_2lsdj <> 0 Then Prn_Dj(frmRePrn.RePRN_DJBH(idx), 1, False, "", False, True)
            Next
        Catch ex As Exception
        Finally
            If frmRePrn IsNot Nothing Then frmRePrn.Dispose()
            If frmPwd IsNot Nothing Then frmPwd.Dispose()
            If Me.Visible And txtbhtm.Enabled And txtbhtm.Visible Then txtbhtm.Focus()
        End Try
    End Sub
End Class
