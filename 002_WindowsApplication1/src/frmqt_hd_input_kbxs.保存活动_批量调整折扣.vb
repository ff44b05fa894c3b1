' Validates and saves the four kinds of retail promotion edited on this form (KBXS, DPZK, RXSPZH,
' GDZHXS), and also handles batch row entry, bulk discount changes, printing and DPZK display
' switching. Save_HD stamps Hdtime and dispatches on Cur_HDType to one saver. Each saver runs
' Check_HD, copies form controls and grid rows into a new record, deletes the stored promotion
' named Cur_HDName, then adds the new record. If the add fails, it re-adds the first old record
' read before the delete. Option Compare Text makes string comparisons here, such as the
' member-combo cases, case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData

Partial Public Class frmqt_hd_input_kbxs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False at the first failed rule after showing its message. The name is checked first,
    ''' then the grid, then the rules for the current type; True means the type-specific saver may
    ''' build its record.
    ''' </summary>
    Private Function Check_HD() As Boolean
        If txthdmc.Text = "" Then
            MessageBox.Show("请先录入【活动名称】！")
            Return False
        End If
        ' A DPZK promotion in category mode uses categories instead of items, so its grid may be empty.
        If Not Cur_HDType = LSHD.DPZK OrElse optdpzk_sp.Checked Then
            If DGV.Rows.Count = 0 Then
                MessageBox.Show("请先录入活动的商品！")
                Return False
            End If
        End If


        Select Case Cur_HDType
            Case LSHD.DPZK

                '统一折扣
                If optdpzk_lb.Checked Then
                    ' The uniform discount for category mode must lie in 0..LOA_Sng_Zk_Max_Val
                    ' inclusive, and at least one category row is required.
                    Dim LSSng_Zk As Decimal = OC_DbFiledVal_Ret_DecimalVal(txtdpzk_lbzk.Text)
                    If LSSng_Zk < 0 Or LSSng_Zk > LOA_Sng_Zk_Max_Val Then
                        MessageBox.Show("请先录入正确的统一折扣.")
                        Return False
                    End If
                    If dgvsplb.Rows.Count = 0 Then
                        MessageBox.Show("您还没有选择活动商品类别!")
                        Return False
                    End If
                End If
            ' KBXS and GDZHXS share one rule: any grid row whose 数量 cell equals 0 rejects the
            ' save, and the message gives the 1-based row number.
            Case LSHD.KBXS, LSHD.GDZHXS
                Dim i As Integer = 0
                For i = 0 To DGV.Rows.Count - 1
                    If DGV.Rows(i).Cells("数量").Value = 0 Then
                        MessageBox.Show("第" & (i + 1).ToString & "行的商品数量为0，保存失败！")
                        Return False
                    End If
                Next

            ' The qualifying count must be numeric and greater than 1, so "1" is rejected and "2"
            ' passes.
            Case LSHD.RXSPZH
                If Not IsNumeric(txtrxspzh_hdsl.Text) Then
                    MessageBox.Show("请先录入满足活动条件的数量！")
                    txtrxspzh_hdsl.Focus()
                    Return False

                End If
                If CDec(txtrxspzh_hdsl.Text) <= 1 Then
                    MessageBox.Show("满足活动条件的数量要求大于1！")
                    txtrxspzh_hdsl.Focus()
                    Return False

                End If

                ' Exactly one discount mode is expected. opthd_spzk (per-item discount) skips the
                ' discount-box checks entirely.
                If Not opthd_zk.Checked And Not opthd_zslowdjsp.Checked And Not opthd_spzk.Checked Then
                    MessageBox.Show("请选择一种优惠活动方式")
                    Return False
                End If
                If Not opthd_spzk.Checked Then
                    ' In opthd_zk mode the discount must satisfy 0 < zk <= 1, so 0 is rejected and
                    ' 0.8 passes. The other mode below also accepts 0.
                    If opthd_zk.Checked Then
                        If Not IsNumeric(txtrxspzh_zk.Text) Then
                            MessageBox.Show("请先录入活动商品的折扣！")
                            txtrxspzh_zk.Focus()
                            Return False
                        End If
                        If CDec(txtrxspzh_zk.Text) <= 0 Or CDec(txtrxspzh_zk.Text) > 1 Then
                            MessageBox.Show("活动商品的折扣，要求大于0，小于等于1 ")
                            txtrxspzh_zk.Focus()
                            Return False
                        End If
                    Else
                        If Not IsNumeric(txtrxspzh_zk.Text) Then
                            MessageBox.Show("请先录入活动商品的折扣！")
                            txtrxspzh_zk.Focus()
                            Return False
                        End If
                        If CDec(txtrxspzh_zk.Text) < 0 Or CDec(txtrxspzh_zk.Text) > 1 Then
                            MessageBox.Show("活动商品的折扣，不能小于0，不能大于1 ")
                            txtrxspzh_zk.Focus()
                            Return False
                        End If
                    End If
                End If

        End Select

        Return True
    End Function

    ''' <summary>
    ''' Builds a KBXS record whose three arrays are parallel by grid row: bkid, quantity and
    ''' discount. Any exception, including a non-numeric cell in CLng/CDec, is caught and reported
    ''' with one generic message.
    ''' </summary>
    Private Function Save_HD_KBXS() As Boolean
        Try
            If Not Check_HD() Then Return False
            Dim NewHD As New MyHD.Mdl_零售活动._HD_KBXS
            NewHD.mc = txthdmc.Text
            NewHD.bz = txthdxq.Text
            NewHD.hdtime = Hdtime
            ' Radio states map to HDYQ 0/1/2. If none is checked, HDYQ keeps the new record's
            ' initial value.
            If opthdyq_noyq.Checked Then NewHD.HDYQ = 0
            If opthdyq_NoSampTypeHd.Checked Then NewHD.HDYQ = 1
            If opthdyq_NoAllHd.Checked Then NewHD.HDYQ = 2
            NewHD.HdStoreName = Save_StoreName()
            ' Only these two exact texts set 1 or 2. Any other text, including an empty one, gives
            ' 0.
            Select Case cmbhy.Text
                Case "仅限会员参加"
                    NewHD.OnlyHY_Flagaa = 1
                Case "会员不可参加"
                    NewHD.OnlyHY_Flagaa = 2
                Case Else
                    NewHD.OnlyHY_Flagaa = 0
            End Select
            NewHD.Stop_Flag = chkstop.Checked
            NewHD.HDhjje = txthjje.Text
            NewHD.HDhjsl = txthjsl.Text
            ' Check_HD already required at least one grid row for this type, so the upper bound is
            ' at least 0.
            ReDim NewHD.HDbkid(DGV.Rows.Count - 1)
            ReDim NewHD.HDspsl(DGV.Rows.Count - 1)
            ReDim NewHD.HDspzk(DGV.Rows.Count - 1)
            Dim i As Integer = 0
            For i = 0 To DGV.Rows.Count - 1
                NewHD.HDbkid(i) = CLng(DGV.Rows(i).Cells("bkid").Value)
                NewHD.HDspsl(i) = CDec(DGV.Rows(i).Cells("数量").Value)
                NewHD.HDspzk(i) = CDec(DGV.Rows(i).Cells("折扣").Value)
            Next
            '删除旧活动
            Dim OldHD() As MyHD.Mdl_零售活动._HD_KBXS = Nothing
            ' The old record is read before deletion so it can be restored. An empty Cur_HDName
            ' means a new promotion, so nothing is read or deleted.
            If Cur_HDName <> "" Then
                OldHD = MyHD.Mdl_零售活动.HD_KBXS_Read_ALL(Cur_HDName, "", "", False, True)
                ' If the delete fails, the new record is not added and the stored promotion is
                ' left as it was.
                If Not MyHD.Mdl_零售活动.Del_hdmc(Cur_HDName) Then Return False
            End If
            If Not MyHD.Mdl_零售活动.HD_KBXS_Add(NewHD) Then
                ' Only the first record read back is re-added, and the result of that re-add is
                ' not checked; the save still returns False.
                If Not IsNothing(OldHD) AndAlso OldHD.Length > 0 Then MyHD.Mdl_零售活动.HD_KBXS_Add(OldHD(0))
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动失败！")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Follows the same flow as Save_HD_KBXS, but the name goes into BH and the old record is read
    ''' through the GDZHXS reader's shorter argument list.
    ''' </summary>
    Private Function Save_HD_GDZHXS() As Boolean
        Try
            If Not Check_HD() Then Return False
            Dim NewHD As New MyHD.Mdl_零售活动._HD_GDZHXS
            NewHD.BH = txthdmc.Text
            NewHD.bz = txthdxq.Text
            NewHD.hdtime = Hdtime
            If opthdyq_noyq.Checked Then NewHD.HDYQ = 0
            If opthdyq_NoSampTypeHd.Checked Then NewHD.HDYQ = 1
            If opthdyq_NoAllHd.Checked Then NewHD.HDYQ = 2
            NewHD.HdStoreName = Save_StoreName()
            Select Case cmbhy.Text
                Case "仅限会员参加"
                    NewHD.OnlyHY_Flagaa = 1
                Case "会员不可参加"
                    NewHD.OnlyHY_Flagaa = 2
                Case Else
                    NewHD.OnlyHY_Flagaa = 0
            End Select
            NewHD.Stop_Flag = chkstop.Checked
            NewHD.HDhjje = txthjje.Text
            NewHD.HDhjsl = txthjsl.Text
            ReDim NewHD.HDbkid(DGV.Rows.Count - 1)
            ReDim NewHD.HDspsl(DGV.Rows.Count - 1)
            ReDim NewHD.HDspzk(DGV.Rows.Count - 1)
            Dim i As Integer = 0
            For i = 0 To DGV.Rows.Count - 1
                NewHD.HDbkid(i) = CLng(DGV.Rows(i).Cells("bkid").Value)
                NewHD.HDspsl(i) = CDec(DGV.Rows(i).Cells("数量").Value)
                NewHD.HDspzk(i) = CDec(DGV.Rows(i).Cells("折扣").Value)
            Next
            '删除旧活动
            Dim OldHD() As MyHD.Mdl_零售活动._HD_GDZHXS = Nothing
            If Cur_HDName <> "" Then
                OldHD = MyHD.Mdl_零售活动.HD_GDZHXS_Read_ALL(Cur_HDName, "", False, True)
                If Not MyHD.Mdl_零售活动.Del_hdmc(Cur_HDName) Then Return False
            End If
            If Not MyHD.Mdl_零售活动.HD_GDZHXS_Add(NewHD) Then
                If Not IsNothing(OldHD) AndAlso OldHD.Length > 0 Then MyHD.Mdl_零售活动.HD_GDZHXS_Add(OldHD(0))
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动失败！")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds an RXSPZH record. It stores the grid row count, the qualifying count, a discount-mode
    ''' string with its discount, and per-row bkid and discount arrays; no quantity array is used.
    ''' </summary>
    Private Function Save_HD_RXSPZH() As Boolean
        Try
            If Not Check_HD() Then Return False
            Dim NewHD As New MyHD.Mdl_零售活动._HD_RXSPZH
            NewHD.mc = txthdmc.Text
            NewHD.bz = txthdxq.Text
            NewHD.hdtime = Hdtime
            If opthdyq_noyq.Checked Then NewHD.HDYQ = 0
            If opthdyq_NoSampTypeHd.Checked Then NewHD.HDYQ = 1
            If opthdyq_NoAllHd.Checked Then NewHD.HDYQ = 2
            NewHD.HDspzl = DGV.Rows.Count

            NewHD.HdStoreName = Save_StoreName()
            Select Case cmbhy.Text
                Case "仅限会员参加"
                    NewHD.OnlyHY_Flagaa = 1
                Case "会员不可参加"
                    NewHD.OnlyHY_Flagaa = 2
                Case Else
                    NewHD.OnlyHY_Flagaa = 0
            End Select
            NewHD.HDsl = txtrxspzh_hdsl.Text


            ' In per-item mode Check_HD does not validate the discount box, so non-numeric text is
            ' replaced by "1.00" in the textbox itself before it is copied.
            If Not IsNumeric(txtrxspzh_zk.Text) Then txtrxspzh_zk.Text = "1.00"


            ' Each mode writes its own label into HD_zslowdjsp, and all three store the same box
            ' value in HDZK. If several were checked, the last block would win.
            If opthd_zslowdjsp.Checked Then
                NewHD.HD_zslowdjsp = "是"
                NewHD.HDZK = txtrxspzh_zk.Text

            End If
            If opthd_zk.Checked Then
                NewHD.HD_zslowdjsp = "否"
                NewHD.HDZK = txtrxspzh_zk.Text

            End If
            If opthd_spzk.Checked Then
                NewHD.HD_zslowdjsp = "商品折扣"
                NewHD.HDZK = txtrxspzh_zk.Text


            End If


            NewHD.Stop_Flag = chkstop.Checked

            ReDim NewHD.HDbkid(DGV.Rows.Count - 1)
            ReDim NewHD.HDspzk(DGV.Rows.Count - 1)
            Dim i As Integer = 0
            For i = 0 To DGV.Rows.Count - 1
                NewHD.HDbkid(i) = CLng(DGV.Rows(i).Cells("bkid").Value)

                ' Row discounts go through OC_DbFiledVal_Ret_DecimalVal here instead of CDec, as
                ' every other saver uses.
                NewHD.HDspzk(i) = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("折扣").Value)
            Next
            '删除旧活动
            Dim OldHD() As MyHD.Mdl_零售活动._HD_RXSPZH = Nothing
            If Cur_HDName <> "" Then
                OldHD = MyHD.Mdl_零售活动.HD_RXSPZH_Read_ALL(Cur_HDName, "", "", False, True)
                If Not MyHD.Mdl_零售活动.Del_hdmc(Cur_HDName) Then Return False
            End If
            If Not MyHD.Mdl_零售活动.HD_RXSPZH_Add(NewHD) Then
                If Not IsNothing(OldHD) AndAlso OldHD.Length > 0 Then MyHD.Mdl_零售活动.HD_RXSPZH_Add(OldHD(0))
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动失败！")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds a DPZK record in item mode (grid rows with an empty category) or category mode (one
    ''' entry per dgvsplb row, all sharing the uniform discount).
    ''' </summary>
    Private Function Save_HD_DPZK() As Boolean
        Try
            If Not Check_HD() Then Return False

            Dim NewHD As New MyHD.Mdl_零售活动._HD_DPZK
            NewHD.mc = txthdmc.Text
            NewHD.bz = txthdxq.Text
            NewHD.hdtime = Hdtime
            If opthdyq_noyq.Checked Then NewHD.HDYQ = 0
            If opthdyq_NoSampTypeHd.Checked Then NewHD.HDYQ = 1
            If opthdyq_NoAllHd.Checked Then NewHD.HDYQ = 2
            NewHD.HdStoreName = Save_StoreName()
            Select Case cmbhy.Text
                Case "仅限会员参加"
                    NewHD.OnlyHY_Flagaa = 1
                Case "会员不可参加"
                    NewHD.OnlyHY_Flagaa = 2
                Case Else
                    NewHD.OnlyHY_Flagaa = 0
            End Select
            NewHD.Stop_Flag = chkstop.Checked
            ' HDspzl is the item-grid row count in both modes, even when the entries come from the
            ' category grid.
            NewHD.HDspzl = CDec(DGV.Rows.Count)
            ' Item mode is guaranteed a non-empty grid by Check_HD.
            If optdpzk_sp.Checked Then

                ReDim NewHD.HDbkid(DGV.Rows.Count - 1)

                ReDim NewHD.HDspzk(DGV.Rows.Count - 1)
                ReDim NewHD.HDsplb(DGV.Rows.Count - 1)
                Dim i As Integer = 0
                For i = 0 To DGV.Rows.Count - 1
                    NewHD.HDbkid(i) = CLng(DGV.Rows(i).Cells("bkid").Value)
                    NewHD.HDspzk(i) = CDec(DGV.Rows(i).Cells("折扣").Value)
                    NewHD.HDsplb(i) = ""
                Next
            Else
                ' Category mode has no item, so bkid is -1 on each entry. Example: three
                ' categories with discount 0.8 give three entries (-1, 0.8, category name).
                ReDim NewHD.HDbkid(dgvsplb.Rows.Count - 1)

                ReDim NewHD.HDspzk(dgvsplb.Rows.Count - 1)
                ReDim NewHD.HDsplb(dgvsplb.Rows.Count - 1)
                Dim LSSng_Zk As Decimal = OC_DbFiledVal_Ret_DecimalVal(txtdpzk_lbzk.Text)
                Dim i As Integer = 0
                For i = 0 To dgvsplb.Rows.Count - 1
                    NewHD.HDbkid(i) = -1
                    NewHD.HDspzk(i) = LSSng_Zk
                    NewHD.HDsplb(i) = dgvsplb.Rows(i).Cells("商品类别").Value

                Next
            End If


            '删除旧活动
            Dim OldHD() As MyHD.Mdl_零售活动._HD_DPZK = Nothing
            If Cur_HDName <> "" Then
                ' The DPZK reader takes one more boolean argument than the other readers. The
                ' delete-then-add-with-restore flow is otherwise unchanged.
                OldHD = MyHD.Mdl_零售活动.HD_DPZK_Read_ALL(Cur_HDName, "", "", False, True, True)
                If Not MyHD.Mdl_零售活动.Del_hdmc(Cur_HDName) Then Return False
            End If
            If Not MyHD.Mdl_零售活动.HD_DPZK_Add(NewHD) Then
                If Not IsNothing(OldHD) AndAlso OldHD.Length > 0 Then MyHD.Mdl_零售活动.HD_DPZK_Add(OldHD(0))
                Return False
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动失败！")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' On success, the grid's data source is cleared and DialogResult is set to OK, which closes
    ''' the form when it is shown modally. On failure the form stays open.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Not Save_HD() Then Exit Sub

        Me.DGV.DataSource = Nothing
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Hdtime gets the type and name before dispatch, so each saver copies an Hdtime already
    ''' carrying them. An unmatched type saves nothing and still returns True.
    ''' </summary>
    Private Function Save_HD() As Boolean
        Hdtime.hdtype = Cur_HDType
        Hdtime.mc = txthdmc.Text
        Select Case Cur_HDType
            Case LSHD.KBXS
                If Not Save_HD_KBXS() Then Return False
            Case LSHD.DPZK
                If Not Save_HD_DPZK() Then Return False
            Case LSHD.RXSPZH
                If Not Save_HD_RXSPZH() Then Return False
            Case LSHD.GDZHXS
                If Not Save_HD_GDZHXS() Then Return False

        End Select
        Return True

    End Function

    ''' <summary>
    ''' When the code box is empty and the first parsed input has Bkid 0 there is nothing to add.
    ''' Otherwise rows are added without the progress window or error report.
    ''' </summary>
    Private Sub UC_input_key1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_input_key1.KeyDown
        If UC_input_key1.txtbhtm.Text = "" Then
            If Ret_Input_Val(0).Bkid = 0 Then Exit Sub

        End If
        批量增加行(False)
    End Sub

    ''' <summary>
    ''' A click adds the parsed inputs with the progress window and the error report shown.
    ''' </summary>
    Private Sub UC_input_key1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UC_input_key1.MouseClick
        批量增加行(True)

    End Sub
    ''' <summary>
    ''' Adds one grid row per entry of Ret_Input_Val. Entries that Add_row rejects are recorded with
    ''' their source text and 1-based position for the final report.
    ''' </summary>
    Private Sub 批量增加行(ByVal Prompt_Flag As Boolean)
        Dim FP As New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)
        If Prompt_Flag Then FP.Show(Me)
        InData_Err_Init()
        Dim i As Integer = 0
        For i = 0 To Ret_Input_Val.GetUpperBound(0)
            If FP.Get_End_Flag Then Exit For
            FP.Add_1()
            ' DoEvents keeps the progress window responsive, so a stop request can set
            ' Get_End_Flag before the next entry.
            Application.DoEvents()

            If Not Add_row(Ret_Input_Val(i), False) Then
                InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If
        Next
        FP.Dispose()

        If DGV.Rows.Count > 0 Then DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
        ' A completed For loop leaves i one past the upper bound (five inputs give i = 5), so it
        ' is clamped to 4 before reporting. An early stop keeps the index reached.
        If i > Ret_Input_Val.GetUpperBound(0) Then i = Ret_Input_Val.GetUpperBound(0)
        If Prompt_Flag Then InData_Err_Disp_Report(i, "")
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print form gets the grid, a "form.grid" key, the promotion type and the name. It is
        ' shown modally and disposed afterwards.
        Dim FP As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, Cur_HDType, Me.txthdmc.Text)
        If FP Is Nothing OrElse FP.IsDisposed Then Exit Sub
        FP.ShowDialog()

        FP.Dispose()

    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button is handled, and the screen cursor position is passed on.
        If e.Button = Windows.Forms.MouseButtons.Right Then proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, "")

    End Sub

    Private Sub btnchg_zk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_zk.Click
        Chg_Zk()
    End Sub
    ''' <summary>
    ''' Applies a discount from Frminput_Chg_Zk to all rows, the selected rows, or the current row
    ''' if none is selected, then recomputes each row's amount and totals.
    ''' </summary>
    Private Sub Chg_Zk()
        Using FP As New Frminput_Chg_Zk
        If FP Is Nothing OrElse FP.IsDisposed Then Exit Sub
        If FP.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim Ary_SelType_Row() As Integer = {}
        Dim Ary_T_Cnt As Integer = -1
        ' Err_Flag records whether any target row was collected, not an error.
        Dim Err_Flag As Boolean = False
        Dim OLD_JE As Decimal = 0
        Dim OLD_SL As Decimal = 0
        ' Rows are scanned bottom-up, so the collected indexes are in descending order.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If FP.OptRow_All.Checked Then
                Ary_T_Cnt += 1
                ReDim Preserve Ary_SelType_Row(Ary_T_Cnt)
                Ary_SelType_Row(Ary_T_Cnt) = i
                Err_Flag = True
            Else
                If DGV.Rows(i).Selected Then
                    Ary_T_Cnt += 1
                    ReDim Preserve Ary_SelType_Row(Ary_T_Cnt)
                    Ary_SelType_Row(Ary_T_Cnt) = i
                    Err_Flag = True
                End If

            End If


        Next
        If Err_Flag = False Then
            If Not DGV.CurrentRow Is Nothing Then
                Ary_T_Cnt += 1
                ReDim Preserve Ary_SelType_Row(Ary_T_Cnt)
                Ary_SelType_Row(Ary_T_Cnt) = DGV.CurrentRow.Index
                Err_Flag = True

            End If
        End If

        ' With no rows and no current row the array is empty, its upper bound is -1, the loop is
        ' skipped, and the message reports 0 rows.
        For i As Integer = 0 To Ary_SelType_Row.GetUpperBound(0)

            With DGV.Rows(Ary_SelType_Row(i))
                ' The old quantity and amount are captured before the cells change, so JE_Row_Chg
                ' receives the before-values alongside the updated row.
                OLD_SL = CDec(.Cells("数量").Value)
                OLD_JE = OC_DbFiledVal_Ret_DecimalVal(.Cells("金额").FormattedValue)
                Dim zk As Decimal
                ' With an existing discount of 0.9 and 0.8 entered: replace gives 0.8, add gives
                ' 1.7, multiply gives 0.72. If no option is checked, zk stays 0.
                If FP.OptZk_New.Checked Then
                    zk = CDec(FP.Txtzk.Text)
                End If
                If FP.OptZk_Add.Checked Then
                    zk = CDec(FP.Txtzk.Text) + .Cells("折扣").Value
                End If
                If FP.OptZk_x.Checked Then
                    zk = CDec(FP.Txtzk.Text) * .Cells("折扣").Value
                End If
                .Cells("折扣").Value = zk
                ' The amount is computed by CMP_sp_row_je, formatted with LOA_Str_dj_xsd, and
                ' parsed back, so the stored value is rounded to that display format.
                .Cells("金额").Value = OC_DbFiledVal_Ret_DecimalVal(CMP_sp_row_je(CDec(.Cells("数量").Value), CDec(.Cells("单价").Value), CDec(.Cells("折扣").Value)).ToString(LOA_Str_dj_xsd))
                JE_Row_Chg(3, DGV.Rows(Ary_SelType_Row(i)), OLD_SL, OLD_JE)
            End With
        Next
        MessageBox.Show("已对 " & (Ary_SelType_Row.GetUpperBound(0) + 1).ToString & " 行的商品做了折扣修改。", _
                 "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using

    End Sub


    Private Sub frmqt_hd_input_kbxs_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If txthdmc.Visible And txthdmc.Enabled Then txthdmc.Focus()
        ' The DPZK mode panel is shown only for DPZK, and its display state is applied once the
        ' form appears.
        If Cur_HDType = LSHD.DPZK Then
            Pandpzk_select.Visible = True
            dpzk_disp_set()
        Else
            Pandpzk_select.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both radio handlers call dpzk_disp_set, so switching modes runs it once for each button
    ''' whose state changes.
    ''' </summary>
    Private Sub optdpzk_sp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdpzk_sp.CheckedChanged
        dpzk_disp_set()
    End Sub

    Private Sub optdpzk_lb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdpzk_lb.CheckedChanged
        dpzk_disp_set()
    End Sub


End Class
