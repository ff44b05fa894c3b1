' Loads a saved retail promotion of one of three kinds into this editor form, and keeps the goods
' grid and its running totals consistent while the user edits. Each Load_ function reads the
' promotion records by name and copies the first record's header fields onto the form controls. It
' then builds one input value per goods entry and passes it to Add_row. DGV_CellValidating
' recomputes discount, discounted price and row amount when a cell is edited, and JE_Row_Chg
' adjusts the total amount and quantity text boxes. Dt, the grid's bound table, is replaced by
' clearing and sorting, and DGVCOL_Sort remembers the next sort direction for each column.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Partial Public Class frmqt_hd_input_kbxs
    Inherits System.Windows.Forms.Form

#Region "DGV"
#End Region
#Region "共用全局变量"

#End Region

    Public Function Load_HD_GDZHXS(ByVal hdmc As String) As Boolean
        Try
            ' An empty name counts as success with nothing loaded, so callers cannot tell it apart
            ' from a real load.
            If hdmc = "" Then Return True

            Dim HD() As MyHD.Mdl_零售活动._HD_GDZHXS
            HD = MyHD.Mdl_零售活动.HD_GDZHXS_Read_ALL(hdmc, "", False, True)
            If IsNothing(HD) Then
                MessageBox.Show("读取活动详情失败！")
                Return False
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Only the first returned record is used. An empty array throws here, and the Catch
            ' turns that into a failure message and False. The Finally restores the cursor on
            ' every exit path, including the early Returns.
            txthdmc.Text = HD(0).BH
            txthdxq.Text = HD(0).bz

            Me.Hdtime = HD(0).hdtime
            txthdtime_readme.Text = Hdtime.readme

            ' The range test means a stored value outside 0 to 2 leaves all three option buttons
            ' exactly as they were before loading.
            Dim flag As Long = HD(0).HDYQ
            '0_无要求
            '1_会员不可参加，其它均可参加
            '2_均不可参加
            If flag <= 2 AndAlso flag >= 0 Then
                Select Case flag
                    Case 0
                        opthdyq_noyq.Checked = True
                    Case 1
                        opthdyq_NoSampTypeHd.Checked = True
                    Case 2
                        opthdyq_NoAllHd.Checked = True
                End Select
            End If
            ' Any value other than 1 or 2, including 0, is shown as unrestricted.
            Select Case HD(0).OnlyHY_Flagaa
                Case 1
                    cmbhy.Text = "仅限会员参加"
                Case 2
                    cmbhy.Text = "会员不可参加"
                Case Else
                    cmbhy.Text = "不限"
            End Select
            Load_StoreName(HD(0).HdStoreName)

            ' The stored totals are written before the row loop runs.
            txthjje.Text = HD(0).HDhjje.ToString(LOA_Str_dj_xsd)
            txthjsl.Text = HD(0).HDhjsl.ToString(OC_format_Num)
            chkstop.Checked = HD(0).Stop_Flag

            Dim ret_Val As _Ret_Input_Val
            ' HDbkid, HDspsl and HDspzk are parallel arrays indexed together, so the other two
            ' must be at least as long as HDbkid. The unit price is looked up live through
            ' Sp.Get_Sp_Dj rather than taken from the record. ret_Val is reused, and every field
            ' is reassigned on each pass.
            For i As Integer = 0 To HD(0).HDbkid.GetUpperBound(0)
                ret_Val.Bkid = HD(0).HDbkid(i)
                ret_Val.sl = HD(0).HDspsl(i)
                ret_Val.Dj = Sp.Get_Sp_Dj(HD(0).HDbkid(i))
                ret_Val.Zk = HD(0).HDspzk(i)
                Add_row(ret_Val, True)
            Next

            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function
 
    ''' <summary>
    ''' Works like Load_HD_GDZHXS, except that the saved entries are either goods categories or
    ''' individual goods. No stored quantity is read.
    ''' </summary>
    Public Function Load_HD_DPZK(ByVal hdmc As String) As Boolean
        Try
            If hdmc = "" Then Return True

            Dim HD() As MyHD.Mdl_零售活动._HD_DPZK
            HD = MyHD.Mdl_零售活动.HD_DPZK_Read_ALL(hdmc, "", "", False, True, True)
            If IsNothing(HD) Then
                MessageBox.Show("读取活动详情失败！")
                Return False
            End If

            Me.Cursor = Cursors.WaitCursor

            txthdmc.Text = HD(0).mc
            txthdxq.Text = HD(0).bz

            Me.Hdtime = HD(0).hdtime
            txthdtime_readme.Text = Hdtime.readme

            Dim flag As Long = HD(0).HDYQ
            '0_无要求
            '1_会员不可参加，其它均可参加
            '2_均不可参加
            If flag <= 2 AndAlso flag >= 0 Then
                Select Case flag
                    Case 0
                        opthdyq_noyq.Checked = True
                    Case 1
                        opthdyq_NoSampTypeHd.Checked = True
                    Case 2
                        opthdyq_NoAllHd.Checked = True
                End Select
            End If
            Select Case HD(0).OnlyHY_Flagaa
                Case 1
                    cmbhy.Text = "仅限会员参加"
                Case 2
                    cmbhy.Text = "会员不可参加"
                Case Else
                    cmbhy.Text = "不限"
            End Select
            chkstop.Checked = HD(0).Stop_Flag
            Load_StoreName(HD(0).HdStoreName)

            ' A non-empty first category selects category mode. The loop length still comes from
            ' HDbkid, so HDsplb must have at least as many entries.
            If HD(0).HDsplb(0) <> "" Then
                optdpzk_lb.Checked = True
                dpzk_disp_set()
                ' The new table is discarded at once, and the grid's own DataSource is cleared in
                ' place. This assumes dgvsplb is bound to a DataTable.
                Dim lbDt As New DataTable
                lbDt = dgvsplb.DataSource
                lbDt.Rows.Clear()
                Dim r As DataRow
                For i As Integer = 0 To HD(0).HDbkid.GetUpperBound(0)
                    r = lbDt.NewRow
                    r("商品类别") = HD(0).HDsplb(i)
                    lbDt.Rows.Add(r)
                    ' This box is overwritten on every pass, so it ends up showing the last
                    ' entry's discount.
                    txtdpzk_lbzk.Text = HD(0).HDspzk(i).ToString(OC_format_ZK_Xsd)
                Next
                dgvsplb.DataSource = lbDt

            Else
                optdpzk_sp.Checked = True
                dpzk_disp_set()
                Dim ret_Val As _Ret_Input_Val

                For i As Integer = 0 To HD(0).HDbkid.GetUpperBound(0)
                    ret_Val.Bkid = HD(0).HDbkid(i)
                    ' In goods mode every row is added with quantity 1, because the record carries
                    ' no per-goods quantity here.
                    ret_Val.sl = 1
                    ret_Val.Dj = Sp.Get_Sp_Dj(HD(0).HDbkid(i))
                    ret_Val.Zk = HD(0).HDspzk(i)
                    Add_row(ret_Val, True)
                Next
            End If

            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Same loading pattern as the other two loaders. The discount box and option depend on the
    ''' text in HD_zslowdjsp, and goods rows always get quantity 1.
    ''' </summary>
    Public Function Load_HD_RXSPZH(ByVal hdmc As String) As Boolean
        Try
            If hdmc = "" Then Return True

            Dim HD() As MyHD.Mdl_零售活动._HD_RXSPZH
            HD = MyHD.Mdl_零售活动.HD_RXSPZH_Read_ALL(hdmc, "", "", False, True)
            If HD Is Nothing Then
                MessageBox.Show("读取活动详情失败！")
                Return False
            End If

            Me.Cursor = Cursors.WaitCursor

            txthdmc.Text = HD(0).mc
            txthdxq.Text = HD(0).bz

            Me.Hdtime = HD(0).hdtime
            txthdtime_readme.Text = Hdtime.readme

            Dim flag As Long = HD(0).HDYQ
            '0_无要求
            '1_会员不可参加，其它均可参加
            '2_均不可参加
            If flag <= 2 AndAlso flag >= 0 Then
                Select Case flag
                    Case 0
                        opthdyq_noyq.Checked = True
                    Case 1
                        opthdyq_NoSampTypeHd.Checked = True
                    Case 2
                        opthdyq_NoAllHd.Checked = True
                End Select
            End If
            Select Case HD(0).OnlyHY_Flagaa
                Case 1
                    cmbhy.Text = "仅限会员参加"
                Case 2
                    cmbhy.Text = "会员不可参加"
                Case Else
                    cmbhy.Text = "不限"
            End Select
            chkstop.Checked = HD(0).Stop_Flag
            Load_StoreName(HD(0).HdStoreName)

            txtrxspzh_hdsl.Text = HD(0).HDsl.ToString(OC_format_Num)
            '总价低于时
            If HD(0).HD_zslowdjsp = "是" Then
                opthd_zslowdjsp.Checked = True
                ' In the "是" mode a stored discount of exactly 1 is displayed as 0. For example,
                ' HDZK 1 shows as 0 in the discount format, while 0.9 shows unchanged.
                If HD(0).HDZK = 1 Then HD(0).HDZK = 0
                txtrxspzh_zk.Text = HD(0).HDZK.ToString(OC_format_ZK_Xsd)
                ' The discount box is moved vertically to line up with whichever option is
                ' checked.
                txtrxspzh_zk.Location = New Point(txtrxspzh_zk.Location.X, opthd_zslowdjsp.Location.Y)
            End If
            If HD(0).HD_zslowdjsp = "否" Then
                opthd_zk.Checked = True
                txtrxspzh_zk.Text = HD(0).HDZK.ToString(OC_format_ZK_Xsd)
                txtrxspzh_zk.Location = New Point(txtrxspzh_zk.Location.X, opthd_zk.Location.Y)
            End If

            ' "商品折扣" mode always shows 1 and leaves the box where it was. A value matching none of
            ' the three texts checks no option.
            If HD(0).HD_zslowdjsp = "商品折扣" Then
                opthd_spzk.Checked = True
                txtrxspzh_zk.Text = 1.ToString(OC_format_ZK_Xsd)
            End If

            Dim ret_Val As _Ret_Input_Val
            For i As Integer = 0 To HD(0).HDbkid.GetUpperBound(0)
                ret_Val.Bkid = HD(0).HDbkid(i)
                ret_Val.sl = 1
                ret_Val.Dj = Sp.Get_Sp_Dj(HD(0).HDbkid(i))
                ret_Val.Zk = HD(0).HDspzk(i)
                Add_row(ret_Val, True)
            Next

            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Validates edits to the quantity, discount and discounted-price columns and writes the
    ''' converted value straight into the cell. It derives the dependent cells, recomputes the row
    ''' amount and updates the totals. Edits in a read-only grid or in any other column pass through
    ''' untouched.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then Exit Sub

        Dim row_index As Integer = e.RowIndex

        Dim mysetZKVal As Decimal
        Dim mysetDJVal As Decimal
        Dim mySetSLVal As Decimal
        Dim mySet_zhj_val As Decimal
        Dim mySet_byje_val As Decimal

        Dim mySet_old_byje As Decimal

        Dim mycolname As String
        Dim src_je, src_sl, src_zk_val As Decimal

        mySet_zhj_val = 0
        mycolname = DGV.Columns(e.ColumnIndex).Name.ToString


        '只有数量、折扣和折后价列，可以编辑 
        If mycolname = "数量" OrElse mycolname = "折扣" OrElse mycolname = "折后价" Then
        Else
            Exit Sub
        End If

        Try
            If Not IsNumeric(e.FormattedValue.ToString) Then
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
                Exit Sub
            End If


            '根据实际需求，计算各种，零售价，按金额计算，按数量计算   
            src_je = 0 : src_sl = 0 : src_zk_val = 0 : mySet_old_byje = 0
            ' The row's previous amount and quantity are captured before anything is written.
            ' JE_Row_Chg needs them to remove the row's old contribution from the totals.
            If IsNumeric(DGV.Rows(e.RowIndex).Cells("金额").Value) Then src_je = DGV.Rows(e.RowIndex).Cells("金额").Value
            If IsNumeric(DGV.Rows(e.RowIndex).Cells("数量").Value) Then src_sl = DGV.Rows(e.RowIndex).Cells("数量").Value
            If IsNumeric(DGV.Rows(e.RowIndex).Cells("折扣").Value) Then src_zk_val = DGV.Rows(e.RowIndex).Cells("折扣").Value
            If IsNumeric(DGV.Rows(e.RowIndex).Cells("折后价").Value) Then mySet_old_byje = DGV.Rows(e.RowIndex).Cells("折后价").Value

            '所有用户的录入的值，均记录到对应的字段上。
            mycolname = DGV.Columns(e.ColumnIndex).Name.ToString
            If mycolname = "数量" Then
                '输入的值不能超过数据库能够存在的最大上限
                If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                    MsgBox("您录入的数值过大，请检查！")
                    e.Cancel = True
                    Exit Sub
                End If
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)

            ElseIf mycolname = "折扣" Then
                mysetZKVal = CDec(e.FormattedValue.ToString)

                '检查录入的折扣，是否符合规则
                If Check_Zk_validate_Flag(mysetZKVal) = False Then
                    e.Cancel = True
                    Exit Sub
                End If

                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = mysetZKVal

                '零售价*折扣
                mySet_byje_val = mysetZKVal * DGV.Rows(e.RowIndex).Cells("单价").Value
                mySet_byje_val = OC_DbFiledVal_Ret_DecimalVal(mySet_byje_val.ToString(LOA_Str_dj_xsd))

                DGV.Rows(e.RowIndex).Cells("折后价").Value = mySet_byje_val
            ElseIf mycolname = "折后价" Then
                ' Re-entering the same discounted price exits early, so neither the amount nor the
                ' totals are touched.
                If CDec(e.FormattedValue.ToString) = mySet_old_byje Then Exit Sub
                mySet_byje_val = CDec(e.FormattedValue.ToString)
                mysetDJVal = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("单价").FormattedValue)
                mysetZKVal = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(e.RowIndex).Cells("折扣").FormattedValue)


                '''*******由折后价和单价算折扣
                Dim maybe_max_byzk As Decimal = mysetDJVal * LOA_Sng_Zk_Max_Val
                If mySet_byje_val > maybe_max_byzk Then
                    MsgBox("您录入的数值过大，超出了允许的最大的折扣*单价(" & (LOA_Sng_Zk_Max_Val * mysetDJVal).ToString(LOA_Str_dj_xsd) & ") 的值！" & vbCrLf & vbCrLf & _
                           "注:可以在系统设置--其它业务:设置折扣允许的最大值!")
                    e.Cancel = True
                    Exit Sub
                End If
                ' A zero unit price forces the discounted price to 0 and keeps the current
                ' discount, which avoids dividing by zero. Otherwise, for example, 8 / 10 gives a
                ' discount of 0.8.
                If mysetDJVal = 0 Then
                    mySet_byje_val = 0
                Else
                    mysetZKVal = mySet_byje_val / mysetDJVal
                End If
                mySet_byje_val = OC_DbFiledVal_Ret_DecimalVal(mySet_byje_val.ToString(LOA_Str_dj_xsd))
                mysetZKVal = OC_DbFiledVal_Ret_DecimalVal(mysetZKVal.ToString(OC_format_ZK_Xsd))

                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = mySet_byje_val
                DGV.Rows(e.RowIndex).Cells("折扣").Value = mysetZKVal
            End If
            '*********按照折扣，计算金额******************************************
            mysetZKVal = DGV.Rows(e.RowIndex).Cells("折扣").Value
            mysetDJVal = DGV.Rows(e.RowIndex).Cells("单价").Value
            mySetSLVal = DGV.Rows(e.RowIndex).Cells("数量").Value
            '*********按照折扣，计算金额******************************************

            DGV.Rows(e.RowIndex).Cells("金额").Value = OC_DbFiledVal_Ret_DecimalVal(CMP_sp_row_je(mySetSLVal, mysetDJVal, mysetZKVal).ToString(LOA_Str_dj_xsd))

            '更新汇总 
            JE_Row_Chg(3, DGV.Rows(e.RowIndex), src_sl, src_je)
        Catch ex As Exception
            ' Any failure, such as a null cell or a conversion error, cancels the edit with the
            ' same numeric-input message.
            e.Cancel = True
            MsgBox("要求录入数字！", MsgBoxStyle.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Adjusts the total amount and quantity boxes by difference, treating non-numeric box text as
    ''' 0. Mode 1 adds the row, 2 subtracts it, 3 replaces the old values with the row's current
    ''' ones, 4 zeroes both totals, and 5 changes nothing. Example for mode 3: a total of 100, old
    ''' row amount 20 and new amount 25 give 105. Modes 2 and 3 read the row's current cells, and
    ''' only mode 3 uses Sousl and Souje.
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal Souje As Decimal)

        Class_Dgv.DgvRow_Row_Set_Color(dr, "数量")

        Dim z_sl, z_je, z_change_je, z_change_sl As Decimal

        z_change_je = 0 : z_change_sl = 0 : z_sl = 0
        Dim old_je, old_sl As Decimal
        old_je = 0 : old_sl = 0 : z_je = 0
        If IsNumeric(txthjje.Text) Then old_je = txthjje.Text
        If IsNumeric(txthjsl.Text) Then old_sl = txthjsl.Text


        Select Case Row_Proc
            Case 1
                '添加一行
                z_change_je = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("金额").FormattedValue)
                z_change_sl = CDec(dr.Cells("数量").Value)
                txthjje.Text = (old_je + z_change_je).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (old_sl + z_change_sl).ToString(OC_format_Num)
            Case 3
                z_change_je = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("金额").FormattedValue)
                z_change_sl = CDec(dr.Cells("数量").Value)
                txthjje.Text = (old_je - Souje + z_change_je).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (old_sl - Sousl + z_change_sl).ToString(OC_format_Num)
            Case 2
                '删除行触发的，计算汇总的
                z_change_je = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("金额").FormattedValue)
                z_change_sl = CDec(dr.Cells("数量").Value)
                txthjje.Text = (old_je - z_change_je).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (old_sl - z_change_sl).ToString(OC_format_Num)
            Case 4
                txthjje.Text = 0.ToString(LOA_Str_dj_xsd)
                txthjsl.Text = 0.ToString(OC_format_Num)
            Case 5
        End Select
    End Sub

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        Clear_DGV()
    End Sub
    ''' <summary>
    ''' Clears the bound table in place rather than assigning a new one, rebinds it and zeroes the
    ''' totals. The freshly created table is thrown away immediately.
    ''' </summary>
    Private Sub Clear_DGV()

        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
        JE_Row_Chg(4, Nothing, 0, 0)
    End Sub
    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
        Del_Row()
    End Sub

    ''' <summary>
    ''' Deletes the selected rows, or the current row if none is selected, subtracting each row from
    ''' the totals before removing it while its cells can still be read.
    ''' </summary>
    Private Sub Del_Row()

        Dim find_row_del As Boolean = False

        '判断选择集行的状态，只要有一行选中就，就删除
        For m As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(m).Selected = True Then
                JE_Row_Chg(2, DGV.Rows(m), DGV.Rows(m).Cells("数量").Value, DGV.Rows(m).Cells("金额").Value)
                DGV.Rows.RemoveAt(m)
                find_row_del = True
            End If
        Next
        If find_row_del = False AndAlso DGV.CurrentRow IsNot Nothing Then
            JE_Row_Chg(2, DGV.CurrentRow, DGV.CurrentRow.Cells("数量").Value, DGV.CurrentRow.Cells("金额").Value)
            DGV.Rows.Remove(DGV.CurrentRow)
            find_row_del = True
        End If
        If find_row_del Then
            ' Class_Dgv.OC_Dgv_XH_rewrite is called only after at least one row has been removed.
            Class_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品", MsgBoxStyle.OkOnly)
        End If

    End Sub
    ''' <summary>
    ''' DGVCOL_Sort stores the direction for each column's next click. Empty or "asc" sorts
    ''' ascending and flips the stored value to "desc", so clicks alternate. The sorted view is
    ''' copied into a new Dt and rebound, so the grid column name must match a table column.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Dim DV As DataView
        DV = Dt.DefaultView
        Dim myDirC As String
        If DGVCOL_Sort(e.ColumnIndex) = "" Or DGVCOL_Sort(e.ColumnIndex) = "asc" Then
            myDirC = "asc"
            DGVCOL_Sort(e.ColumnIndex) = "desc"
        Else
            myDirC = "desc"
            DGVCOL_Sort(e.ColumnIndex) = "asc"
        End If
        DV.Sort = DGV.Columns(e.ColumnIndex).Name & " " & myDirC
        Dt = DV.ToTable
        DGV.DataSource = Dt
        Class_Dgv.OC_Dgv_XH_rewrite()
    End Sub
    ''' <summary>
    ''' Opens the column menu modally at the mouse position, disposes it because a dialog form is
    ''' not disposed on close, and then reruns Check_Qx.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim myfrm As frmDgvMenu
        myfrm = New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)
        myfrm.Left = MousePosition.X
        myfrm.Top = MousePosition.Y
        myfrm.ShowDialog()
        myfrm.Dispose()
        Check_Qx()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
