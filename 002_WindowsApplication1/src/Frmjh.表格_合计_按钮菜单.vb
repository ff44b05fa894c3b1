Option Compare Text

'采购进货单: 表格、合计、按钮与菜单的处理(与批发销售单 frmpf 相同的做法)
Partial Public Class Frmjh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DGV初始化
    ''' </summary>
    Private Sub Dgv_init()
        ' Each entry is a column name, then an optional type suffix (":I" Integer, ":L" Int64,
        ' ":D" Decimal, ":B" Boolean), then an optional trailing "-" that hides the column. For
        ' example "bkid:L-" becomes a hidden Int64 column named bkid, and "品名" becomes a visible
        ' String column.
        Dim Cols() As String = {"序号:I", "选取:B", "bkid:L-", "条形码", "品名", "单位", "数量:D", "单价:D", "折扣:D", "折后价:D", "码洋:D", "实洋:D", "备注", "退货日期",
                                "存放库位", "当前仓库库存:D", "书号", "类别", "库位", "出版社", "版次", "著作", "译者", "开本", "装帧", "读者对象-", "页数-", "微商城分类", "供应商",
                                "总库存数:D-", "库存下限:D-", "零售折扣:D-", "最低零售折扣:D-", "批发折扣1:D-", "批发折扣2:D-", "最低批发折扣:D-", "进货折扣:D-", "会员折扣:D-",
                                "提成点数:D-", "成本单价:D", "最后进货价:D-", "套装书:B-", "库存提醒:B-", "期刊:B-", "积分商品:B-", "建档时间-", "最后变更时间-", "最后进货时间-",
                                "商品简介-", "图片路径-"}
        ' The four arrays run parallel to Cols, so index i in each describes the same column.
        ' Clearing DGVCOL_Sort here means the first header click on any column sorts ascending.
        ReDim DGVCOL_name(Cols.GetUpperBound(0)) : ReDim DGVCOL_Type(Cols.GetUpperBound(0)) : ReDim DGVCOL_DispFlag(Cols.GetUpperBound(0)) : ReDim DGVCOL_Sort(Cols.GetUpperBound(0))
        ' A new empty table replaces Dt, so any rows held before are dropped and the grid is
        ' rebound to it below.
        Dt = New DataTable
        For i As Integer = 0 To Cols.GetUpperBound(0)
            Dim S As String = Cols(i)
            ' The hidden flag has to be read before the "-" is trimmed, because the hyphen sits
            ' after the type suffix. In "页数-" the check sees the hyphen and sets the column
            ' hidden.
            DGVCOL_DispFlag(i) = Not S.EndsWith("-")
            S = S.TrimEnd("-"c)
            ' String is the default. Each entry carries at most one suffix, so at most one of the
            ' following checks overrides it.
            DGVCOL_Type(i) = GetType(String)
            If S.EndsWith(":I") Then DGVCOL_Type(i) = GetType(Integer)
            If S.EndsWith(":L") Then DGVCOL_Type(i) = GetType(Int64)
            If S.EndsWith(":D") Then DGVCOL_Type(i) = GetType(Decimal)
            If S.EndsWith(":B") Then DGVCOL_Type(i) = GetType(Boolean)
            ' Only the text before the first colon is kept, so "数量:D" gives the column name "数量".
            DGVCOL_name(i) = S.Split(":"c)(0)
            DGVCOL_Sort(i) = ""
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        ' Every T_ setting must be assigned before OC_Dt_To_Dgv runs, because that call builds the
        ' grid from them. T_table_Name joins the form and grid names, for example "Frmjh.DGV".
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = Me.DGV
        Class_Dgv.T_Dt = Me.Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
        Class_Dgv.T_DGVCOL_name = Me.Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Me.Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        ' The grid as a whole is made editable, and then each column is locked or unlocked on its
        ' own.
        DGV.ReadOnly = False
        For i As Integer = 0 To DGV.Columns.Count - 1
            ' Built-in sorting is turned off so that header clicks go only through
            ' DGV_ColumnHeaderMouseClick, which also renumbers the rows and rebuilds the temp
            ' records.
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Select Case DGV.Columns(i).Name
                Case "数量", "折扣", "备注", "折后价", "退货日期"
                    ' Quantity, discount, note, discounted price and return date can be edited
                    ' only while the Save button is both enabled and visible. This locks them when
                    ' a document is being viewed rather than entered.
                    DGV.Columns(i).ReadOnly = Not (Me.BtnSave.Enabled And Me.BtnSave.Visible)
                Case Else
                    DGV.Columns(i).ReadOnly = True
            End Select
        Next
    End Sub

    ''' <summary>
    ''' 表格行变化后重算合计。Row_Proc: 1 增加行, 2 删除行, 3 更改行, 4 清零; Sou* 为行的原值(只在 3 时用)
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal SouMy As Decimal, ByVal SouSy As Decimal)
        ' The totals are updated by adding or removing one row's difference to the values already
        ' in the total text boxes, not by summing the whole grid. Those boxes must therefore hold
        ' correct totals before every call.
        Dim sl_ys As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(txthjsl.Text)
        Dim my_ys As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(txthjmy.Text)
        Dim sy_ys As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(txthjsy.Text)
        ' Row_Proc 0, which the payment boxes pass, matches no case. In that case only 应付金额 is
        ' recomputed from the unchanged totals.
        Select Case Row_Proc
            Case Con_Row_Proc_Mode.AddRow
                Class_Dgv.DgvRow_Row_Set_Color(dr, "数量")
                ' Each added row is mirrored into the temp-save store under the TempSave_Djbh_Rq
                ' key, keyed by its 序号. This is what lets Load_TempSave_Dj rebuild an unsaved
                ' document later.
                MyTempSave.Mdl_临时文件.Add_Rec(New MyTempSave._TempSave With {.Djbh_RQ = TempSave_Djbh_Rq, .dwmc = Uc_Gys1.Getmc, .Ywlx = Cur_Dj_Type, .Ck = cmbck.Text, .TH_Flag = TH_Flag, .RowNum = dr.Cells("序号").Value, .Bkid = dr.Cells("bkid").Value, .Dj = dr.Cells("单价").Value, .SL = dr.Cells("数量").Value, .ZK = dr.Cells("折扣").Value})
                sl_ys += CDec(dr.Cells("数量").Value) : my_ys += CDec(dr.Cells("码洋").Value) : sy_ys += CDec(dr.Cells("实洋").Value)
            Case Con_Row_Proc_Mode.DelRow
                MyTempSave.Mdl_临时文件.Del_Rec(TempSave_Djbh_Rq, dr.Cells("序号").Value)
                ' The row's values are subtracted while its cells are still readable. For this
                ' reason Del_Row calls this before removing the row from the grid.
                sl_ys -= CDec(dr.Cells("数量").Value) : my_ys -= CDec(dr.Cells("码洋").Value) : sy_ys -= CDec(dr.Cells("实洋").Value)
            Case Con_Row_Proc_Mode.ChgRow
                Class_Dgv.DgvRow_Row_Set_Color(dr, "数量")
                MyTempSave.Mdl_临时文件.Chg_SL_DJ_ZK(TempSave_Djbh_Rq, dr.Cells("序号").Value, dr.Cells("数量").Value, dr.Cells("单价").Value, dr.Cells("折扣").Value)
                ' Only the difference from the old values is applied. If the quantity goes from 3
                ' to 5 with Sousl = 3, the quantity total rises by 5 - 3 = 2.
                sl_ys += CDec(dr.Cells("数量").Value) - Sousl : my_ys += CDec(dr.Cells("码洋").Value) - SouMy : sy_ys += CDec(dr.Cells("实洋").Value) - SouSy
            Case Con_Row_Proc_Mode.ClsAllRow
                ' Clearing also resets the paid and rounding amounts. The temp records under the
                ' current key are deleted, or a new key is made from the current time if none
                ' exists yet.
                sl_ys = 0 : my_ys = 0 : sy_ys = 0
                txtyfje.Text = 0.ToString(LOA_Str_dj_xsd)
                txtqlje.Text = 0.ToString(LOA_Str_dj_xsd)
                If TempSave_Djbh_Rq <> "" Then
                    MyTempSave.Mdl_临时文件.Del_ALL(TempSave_Djbh_Rq)
                Else
                    TempSave_Djbh_Rq = Now.ToString("yyyy-MM-dd HH:mm:ss")
                End If
        End Select
        ' Quantities use the number format, while amounts use the document amount format
        ' LOA_Str_dj_xsd.
        txthjsl.Text = sl_ys.ToString(OC_format_Num)
        txthjmy.Text = my_ys.ToString(LOA_Str_dj_xsd)
        txthjsy.Text = sy_ys.ToString(LOA_Str_dj_xsd)
        '应付金额 = 合计实洋 - 已付金额 - 去零金额
        txtyfzk.Text = (sy_ys - MyProg.OC_DbFiledVal_Ret_DecimalVal(txtyfje.Text) - MyProg.OC_DbFiledVal_Ret_DecimalVal(txtqlje.Text)).ToString(LOA_Str_dj_xsd)
    End Sub

    ''' <summary>
    ''' One handler serves both the paid amount box and the rounding amount box. An empty box
    ''' becomes 0, and an amount that fails Check_TextBox_To_DjJe stops the handler before anything
    ''' is recomputed.
    ''' </summary>
    Private Sub txtyfje_LostFocus(sender As Object, e As EventArgs) Handles txtyfje.LostFocus, txtqlje.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        If T.Text = "" Then T.Text = 0.ToString(LOA_Str_dj_xsd)
        If MyProg.Check_TextBox_To_DjJe(T) = False Then Exit Sub
        ' Passing 0 with no row leaves the three totals as they are and recalculates only the
        ' payable amount.
        JE_Row_Chg(0, Nothing, 0D, 0D, 0D)
    End Sub

    Private Sub Btncls_Click(sender As Object, e As EventArgs) Handles Btncls.Click
        ' The clear is written to the system log under the current staff number.
        Clear_val(True)
        MyProg.Sysrec_Add(Now, OC_Curr_Gh, "采购进货-清空商品")
    End Sub

    Private Sub Btndelrow_Click(sender As Object, e As EventArgs) Handles Btndelrow.Click
        Del_Row()
    End Sub

    Private Sub Del_Row()
        ' Answering No stops the method before any row is collected.
        If MessageBox.Show("您确认要删除表格中选取的行吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim Rows As New List(Of DataGridViewRow)
        ' Rows are walked from last to first, so the list holds the checked rows in reverse grid
        ' order.
        For I As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If MyProg.OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(I).Cells("选取").Value) Then Rows.Add(DGV.Rows(I))
        Next
        '没有勾选的行时，删除当前行
        If Rows.Count = 0 And DGV.CurrentRow IsNot Nothing Then Rows.Add(DGV.CurrentRow)
        ' The method stops here only when no row is checked and there is also no current row.
        If Rows.Count = 0 Then
            MsgBox("您还没有选中商品，请点击表格选择商品")
            Exit Sub
        End If
        ' Each deletion is logged with its name, quantity, price, discount and net amount. The
        ' totals and temp records are updated before the row leaves the grid.
        For Each R As DataGridViewRow In Rows
            MyProg.Sysrec_Add(Now, OC_Curr_Gh, "采购进货-删除商品-品名:" & R.Cells("品名").Value.ToString & ",数量:" & R.Cells("数量").Value.ToString _
                     & ",单价:" & R.Cells("单价").Value.ToString & ",折扣:" & R.Cells("折扣").Value.ToString & ",实洋:" & R.Cells("实洋").Value.ToString)
            JE_Row_Chg(Con_Row_Proc_Mode.DelRow, R, 0D, 0D, 0D)
            DGV.Rows.Remove(R)
        Next
        ' After removal the 序号 column is renumbered so the numbers run without gaps again.
        Class_Dgv.OC_Dgv_XH_rewrite()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Dim dv As DataView = Dt.DefaultView
        ' ss is the direction used for this click, and the stored value is flipped for the next
        ' click. A column starts at "" and so sorts asc first, then desc, then asc again.
        Dim ss As String = IIf(DGVCOL_Sort(e.ColumnIndex) = "desc", "desc", "asc")
        DGVCOL_Sort(e.ColumnIndex) = IIf(ss = "asc", "desc", "asc")
        dv.Sort = "[" & DGV.Columns(e.ColumnIndex).Name() & "] " & ss
        ' The sorted view is copied into a new table that becomes Dt, and the grid is rebound to
        ' it. Later code reading Dt therefore sees the sorted order.
        Dt = dv.ToTable
        DGV.DataSource = Dt
        Class_Dgv.OC_Dgv_XH_rewrite()
        ' Sorting changes the row numbers, so all temp-save records are rebuilt from the grid as
        ' it now stands.
        MyTempSave.Mdl_临时文件.Re_Creat_ALL(TempSave_Djbh_Rq, Uc_Gys1.Getmc, cmbck.Text, YwDj_Type.Jh_zsd, TH_Flag, DGV)
    End Sub

    Private Sub DGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Clicks on headers or row headers give negative indexes and are ignored.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        Select Case DGV.Columns(e.ColumnIndex).Name
            Case "存放库位", "库位"
                ' The shelf location is shown only while the form is visible.
                If Me.Visible Then class_kw.disp_doc_kw(MyProg.OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value))
            Case "选取"
                ' A DBNull cell counts as unchecked, so the first click sets it to True and each
                ' later click flips it.
                If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
                    DGV.Rows(e.RowIndex).Cells("选取").Value = True
                Else
                    DGV.Rows(e.RowIndex).Cells("选取").Value = Not (DGV.Rows(e.RowIndex).Cells("选取").Value)
                End If
        End Select
    End Sub

    '点击表格行: 显示该商品的进货历史
    Private Sub DGV_Click(sender As Object, e As EventArgs) Handles DGV.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub
        ' Passing False lets Dgvjhjr_Load skip the query when the same product was already shown.
        Dgvjhjr_Load(MyProg.OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value), False)
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then MyProg.proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub

    ''' <summary>
    ''' 数量、折扣、折后价的修改：检查后写回，重算行金额与合计
    ''' </summary>
    Private Sub DGV_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        ' A read-only grid, such as one showing a saved document, skips all checks.
        If DGV.ReadOnly Then Exit Sub
        Dim ColName As String = DGV.Columns(e.ColumnIndex).Name
        If ColName <> "数量" And ColName <> "折扣" And ColName <> "折后价" Then Exit Sub
        ' Cancelling keeps the cell in edit mode until the user enters a number.
        If Not IsNumeric(e.FormattedValue.ToString) Then
            e.Cancel = True
            MsgBox("要求录入数字！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim R As DataGridViewRow = DGV.Rows(e.RowIndex)
        ' The old quantity and amounts are read before anything is written, because JE_Row_Chg
        ' needs them to apply the difference to the totals.
        Dim New_Val As Decimal = CDec(e.FormattedValue.ToString)
        Dim Old_sl As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("数量").Value)
        Dim Old_my As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("码洋").Value)
        Dim Old_sy As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("实洋").Value)
        Dim Dj As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("单价").Value)
        Dim Zk As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("折扣").Value)
        Select Case ColName
            Case "数量"
                ' A value over OC_Max_Val is refused. A value equal to the old quantity returns
                ' with no log entry and no recalculation.
                If New_Val > MyVal.OC_Max_Val Then MsgBox("您录入的数值过大，请检查！") : e.Cancel = True : Exit Sub
                If New_Val = Old_sl Then Exit Sub
                MyProg.Sysrec_Add(Now, OC_Curr_Gh, "采购进货-更改数量-品名:" & R.Cells("品名").Value.ToString & ",原数量:" & Old_sl.ToString & ",新数量:" & New_Val.ToString)
                R.Cells("数量").Value = New_Val
            Case "折扣"
                ' The new discount is first rounded to the discount format. An entry that rounds
                ' to the current discount is then treated as no change.
                New_Val = MyProg.OC_DbFiledVal_Ret_DecimalVal(New_Val.ToString(OC_format_ZK_Xsd))
                If New_Val = Zk Then Exit Sub
                If MyProg.Check_Zk_validate_Flag(New_Val) = False Then e.Cancel = True : Exit Sub
                MyProg.Sysrec_Add(Now, OC_Curr_Gh, "采购进货-商品打折-品名:" & R.Cells("品名").Value.ToString & ",原折扣:" & Zk.ToString & ",新折扣:" & New_Val.ToString)
                R.Cells("折扣").Value = New_Val
            Case "折后价"
                If New_Val = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("折后价").Value) Then Exit Sub
                ' The ceiling is the unit price times the largest allowed discount. With 单价 20 and
                ' LOA_Sng_Zk_Max_Val 1.5, anything above 30 is refused.
                If New_Val > Dj * LOA_Sng_Zk_Max_Val Then
                    MsgBox("您录入的数值过大，超出了允许的最大的折扣*单价(" & (LOA_Sng_Zk_Max_Val * Dj).ToString(LOA_Str_dj_xsd) & ") 的值！")
                    e.Cancel = True
                    Exit Sub
                End If
                '折后价 换算为 折扣 (单价为0时不能换算)
                If Dj <> 0 Then R.Cells("折扣").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal((New_Val / Dj).ToString(OC_format_ZK_Xsd))
        End Select
        ' The row amounts are recomputed before the totals, so JE_Row_Chg reads the new 码洋 and 实洋.
        Dj_Row_Cmp(R)
        JE_Row_Chg(Con_Row_Proc_Mode.ChgRow, R, Old_sl, Old_my, Old_sy)
    End Sub

    '按 数量、单价、折扣 重算一行的 折后价、码洋、实洋
    Private Sub Dj_Row_Cmp(ByVal R As DataGridViewRow)
        ' Blank or DBNull cells are read through OC_DbFiledVal_Ret_DecimalVal, so a missing value
        ' does not break the arithmetic.
        Dim Sl As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("数量").Value)
        Dim Dj As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("单价").Value)
        Dim Zk As Decimal = MyProg.OC_DbFiledVal_Ret_DecimalVal(R.Cells("折扣").Value)
        ' Each result is formatted to the amount precision and parsed back, so the cells hold
        ' rounded decimals. For example, 数量 3 at 单价 12.5 gives 码洋 37.5.
        R.Cells("折后价").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal((Dj * Zk).ToString(LOA_Str_dj_xsd))
        R.Cells("码洋").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal((Sl * Dj).ToString(LOA_Str_dj_xsd))
        ' 实洋 comes from CMP_sp_row_je rather than a product computed inline here.
        R.Cells("实洋").Value = MyProg.OC_DbFiledVal_Ret_DecimalVal(MyProg.CMP_sp_row_je(Sl, Dj, Zk).ToString(LOA_Str_dj_xsd))
    End Sub

    ''' <summary>
    ''' 检查是否在DGV里有相同的商品
    ''' </summary>
    ''' <returns>0 不存在;1 进行累加;2 进行覆盖;3 新增一行;4 跳过;-2 处理窗口无效</returns>
    Private Function check_samp_sp(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val) As Integer
        ' Ret stays 0 when no row has the same bkid. It also stays 0 when the dialog closes with a
        ' result not listed below.
        Dim Ret As Integer = 0
        Dim i As Integer
        ' Scanning from the bottom means the last matching row in the grid is the one handled.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Cells("bkid").Value <> Add_Row_Field.Bkid Then Continue For
            If Me.UC_input_key1.进行提示并选择处理方式ToolStripMenuItem.Checked = True Then
                ' The dialog is given the matched row's 1-based number, its current quantity, the
                ' product and the newly entered quantity.
                Dim Frm As New frminput_samp_sp_proc(i + 1, CDec(DGV.Rows(i).Cells("数量").Value), Add_Row_Field.Bkid, Add_Row_Field.sl, True)
                ' -2 tells the caller the dialog could not be opened.
                If Frm Is Nothing OrElse Frm.IsDisposed Then Return -2
                Select Case Frm.ShowDialog
                    Case Windows.Forms.DialogResult.OK
                        Ret = Con_In_Samp_Sp_Proc_RetVal.Add_Val
                    Case Windows.Forms.DialogResult.Yes
                        Ret = Con_In_Samp_Sp_Proc_RetVal.Replace_Val
                    Case Windows.Forms.DialogResult.Abort
                        Ret = Con_In_Samp_Sp_Proc_RetVal.Add_NewRow
                    Case Windows.Forms.DialogResult.Cancel
                        Ret = Con_In_Samp_Sp_Proc_RetVal.Skip_Simp
                End Select
                ' When chkAll is ticked, the choice is passed to Set_SampSp_Proc_Mode on the input
                ' control.
                If Frm.chkAll.Checked = True Then Me.UC_input_key1.Set_SampSp_Proc_Mode(Ret)
                Frm.Dispose()
            ElseIf Me.UC_input_key1.新增一行ToolStripMenuItem.Checked = True Then
                Ret = Con_In_Samp_Sp_Proc_RetVal.Add_NewRow
            ElseIf Me.UC_input_key1.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Checked = True Then
                Ret = Con_In_Samp_Sp_Proc_RetVal.Replace_Val
            ElseIf Me.UC_input_key1.数量累加在相同商品上ToolStripMenuItem.Checked = True Then
                Ret = Con_In_Samp_Sp_Proc_RetVal.Add_Val
            ElseIf Me.UC_input_key1.跳过相同的商品不添加商品ToolStripMenuItem.Checked = True Then
                Ret = Con_In_Samp_Sp_Proc_RetVal.Skip_Simp
            End If
            ' Only the first match found is handled, so i keeps that row's index for the update
            ' below.
            Exit For
        Next
        ' Only adding and replacing change the grid here. A new row or a skip is left to the
        ' caller through the return value. With 4 already in the row and 3 entered, adding gives 7
        ' and replacing gives 3.
        Select Case Ret
            Case Con_In_Samp_Sp_Proc_RetVal.Add_Val
                Set_Row_SL(i, CDec(DGV.Rows(i).Cells("数量").Value) + Add_Row_Field.sl)
            Case Con_In_Samp_Sp_Proc_RetVal.Replace_Val
                Set_Row_SL(i, Add_Row_Field.sl)
        End Select
        Return Ret
    End Function

    '改写一行的数量(累加或覆盖)
    Private Sub Set_Row_SL(ByVal r As Integer, ByVal New_SL As Decimal)
        Dim R1 As DataGridViewRow = DGV.Rows(r)
        ' The cell values are converted to Decimal directly here, unlike other paths that use
        ' OC_DbFiledVal_Ret_DecimalVal. These cells must therefore already hold numbers.
        Dim Old_sl As Decimal = R1.Cells("数量").Value, Old_my As Decimal = R1.Cells("码洋").Value, Old_sy As Decimal = R1.Cells("实洋").Value
        R1.Cells("数量").Value = New_SL
        ' Amounts are recomputed before JE_Row_Chg so the totals move by the correct difference.
        Dj_Row_Cmp(R1)
        MyProg.Sysrec_Add(Now, OC_Curr_Gh, "采购进货-商品更改数量-品名:" & R1.Cells("品名").Value.ToString & ",原数量:" & Old_sl.ToString & ",新数量:" & New_SL.ToString)
        JE_Row_Chg(Con_Row_Proc_Mode.ChgRow, R1, Old_sl, Old_my, Old_sy)
    End Sub

    Private Sub Chg_SL()
        Dim frm As New Frminput_Chg_SL(YwDj_Type.Jh_zsd)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        ' Anything other than OK from the dialog leaves every row unchanged.
        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim Rows As New List(Of DataGridViewRow)
        For Each R As DataGridViewRow In DGV.Rows
            ' The target rows are either all rows or only the checked ones. Below, the current row
            ' is used when nothing was collected.
            If frm.OptRow_All.Checked OrElse MyProg.OC_DbFiledVal_Ret_BooleanVal(R.Cells("选取").Value) Then Rows.Add(R)
        Next
        If Rows.Count = 0 And DGV.CurrentRow IsNot Nothing Then Rows.Add(DGV.CurrentRow)
        For Each R As DataGridViewRow In Rows
            ' The entered value is used as given, added to the row quantity, or multiplied by it.
            ' With 2 entered and 5 in the row, this gives 2, 7 or 10.
            Dim New_Val As Decimal = CDec(frm.TxtSL.Text)
            If frm.OptSL_Add.Checked Then New_Val += R.Cells("数量").Value
            If frm.OptSL_x.Checked Then New_Val *= R.Cells("数量").Value
            ' On a value that is too large the method stops at that row. Rows handled before it
            ' keep their new quantities.
            If New_Val >= MyVal.OC_Max_Val Then
                MessageBox.Show("录入的数量:【" & New_Val.ToString & "】值太大!")
                Exit Sub
            End If
            Set_Row_SL(R.Index, New_Val)
        Next
        ' The count reported is the number of rows collected, not only the rows that were changed.
        MessageBox.Show("已对 " & Rows.Count & " 行的商品做了数量修改。", "操作完成", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub

    ''' <summary>
    ''' 录入的商品有未取的图书预订时，提示预订情况；返回 False 时不录入
    ''' </summary>
    Private Function check_sjyd(ByVal check_sjyd_flag As Boolean, ByVal bkid As Long, ByVal sp_tm As String, ByVal sp_spmc As String, ByVal sp_spgg As String, ByVal sp_cbsmc As String) As Boolean
        ' The reservation check is skipped when the caller turns it off, and always for return
        ' documents.
        If check_sjyd_flag = False Or TH_Flag = True Then Return True
        ' This finds valid reservations for this product that still have quantity left to collect
        ' and are not marked 全部完成, oldest first. The ? markers bind to bkid, True and "全部完成" in
        ' that order.
        Dim Yd As DataTable = MyProg.Get_CNmain_Dt("select a.[单据编号] as [预订单号],a.[日期],a.[预订人],a.[联系电话],b.[数量] as [预订数量],b.[已取数量],b.[备注] from [图书预订总表] a,[图书预订明细表] b" &
                                                   " where a.[单据编号]=b.[单据编号] and b.[bkid]=? and b.[数量]>b.[已取数量] and a.[有效]=? and a.[进度]<>? order by a.[日期]", bkid, True, "全部完成")
        If Yd.Rows.Count = 0 Then Return True
        Dim frm As New frmsjyd_jhtx(Yd)
        frm.Text = "图书预订提醒: " & sp_tm & " " & sp_spmc & " " & sp_spgg & " " & sp_cbsmc
        ' Only OK from the reminder lets the product be entered. Closing the reminder any other
        ' way returns False.
        Dim Ret As Boolean = (frm.ShowDialog = Windows.Forms.DialogResult.OK)
        frm.Dispose()
        Return Ret
    End Function

    ''' <summary>
    ''' 显示商品的进货历史(所有供应商/当前供应商，汇总/明细)
    ''' </summary>
    Private Sub Dgvjhjr_Load(ByVal bkid As Long, ByVal Reload_Flag As Boolean)
        ' A zero bkid is ignored. The same bkid is skipped unless Reload_Flag forces a refresh.
        If bkid = 0 Then Exit Sub
        If bkid = Cur_bkid And Reload_Flag = False Then Exit Sub
        ' Cur_bkid is updated even when history is hidden, so turning history on later loads this
        ' product.
        Cur_bkid = bkid
        dgvjhjr.Visible = 显示进货历史ToolStripMenuItem.Checked
        If 显示进货历史ToolStripMenuItem.Checked = False Then Exit Sub
        ' The FROM and WHERE part is shared by the summary and detail queries. Vals must list
        ' parameters in the order of the ? markers: bkid, status, then the supplier when only the
        ' current supplier is shown.
        Dim Where As String = " from [进货明细表] b,[进货总表] a,[供应商信息] c where a.[单据编号]=b.[单据编号] and a.[供应商编号]=c.[供应商编号] and b.[bkid]=? and a.[作废]=?"
        Dim Vals As New List(Of Object) From {bkid, YwDj_Zt.YXDJ}
        If 进货历史_只显示当前供应商ToolStripMenuItem.Checked Then Where &= " and a.[供应商编号]=?" : Vals.Add(Uc_Gys1.GetBh)
        Dim Sql As String
        If 进货历史_汇总ToolStripMenuItem.Checked Then
            ' The summary gives one line per supplier with purchase count, quantity, net amount
            ' and latest date, newest supplier activity first.
            Sql = "select c.[供应商],count(*) as [次数],sum(b.[数量]) as [数量],sum(b.[实洋]) as [实洋],max(a.[日期]) as [最后日期]" & Where & " group by c.[供应商] order by max(a.[日期]) desc"
        Else
            Sql = "select a.[日期],a.[单据编号],c.[供应商],b.[数量],b.[单价],b.[折扣],b.[折后单价],b.[实洋]" & Where & " order by a.[日期] desc"
        End If
        ' A new loader is made each time and pointed at dgvjhjr, so the history grid is rebuilt on
        ' every load.
        Dim Cld As New Class_SQLRD_DT_DGV
        Cld.T_SQLreader = Nothing
        Cld.T_Dt = MyProg.Get_CNmain_Dt(Sql, Vals.ToArray)
        Cld.T_Dgv = dgvjhjr
        Cld.T_Add_NO = True
        Cld.T_RowHeadersVisible = False
        Cld.T_Sumcol_Text = ""
        Cld.T_Sumcol_hjcols = {}
        Cld.T_table_Name = Me.Name & "." & dgvjhjr.Name
        Cld.OC_Dt_To_Dgv()
    End Sub

    Private Sub UC_input_key1_Event_LostRetBkid() Handles UC_input_key1.Event_LostRetBkid
        ' After the input box finds a product, its history is shown without reloading if it is
        ' already displayed.
        Dgvjhjr_Load(UC_input_key1.Already_Find_bkid, False)
    End Sub

    Private Sub btndisp_jhjr_Click(sender As Object, e As EventArgs) Handles btndisp_jhjr.Click
        ' The history options menu opens at the mouse position.
        ContextMenuStrip_disp_history.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 显示进货历史ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 显示进货历史ToolStripMenuItem.Click
        显示进货历史ToolStripMenuItem.Checked = Not 显示进货历史ToolStripMenuItem.Checked
        ' The reload is forced so the grid reflects the new setting at once.
        Dgvjhjr_Load(Cur_bkid, True)
        dgvjhjr.Visible = 显示进货历史ToolStripMenuItem.Checked
    End Sub

    '对象与方式各为一对单选菜单
    Private Sub 进货历史_对象ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 进货历史_所有供应商ToolStripMenuItem.Click, 进货历史_只显示当前供应商ToolStripMenuItem.Click
        进货历史_所有供应商ToolStripMenuItem.Checked = (sender Is 进货历史_所有供应商ToolStripMenuItem)
        进货历史_只显示当前供应商ToolStripMenuItem.Checked = Not 进货历史_所有供应商ToolStripMenuItem.Checked
        Dgvjhjr_Load(Cur_bkid, True)
    End Sub

    Private Sub 进货历史_方式ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 进货历史_汇总ToolStripMenuItem.Click, 进货历史_明细ToolStripMenuItem.Click
        进货历史_汇总ToolStripMenuItem.Checked = (sender Is 进货历史_汇总ToolStripMenuItem)
        进货历史_明细ToolStripMenuItem.Checked = Not 进货历史_汇总ToolStripMenuItem.Checked
        Dgvjhjr_Load(Cur_bkid, True)
    End Sub

    ''' <summary>
    ''' 更换供应商: 欠款信息、流水号、付款期限、结算方式
    ''' </summary>
    Private Sub Uc_Gys1_TabIndexChanged(sender As Object, e As EventArgs) Handles Uc_Gys1.TabIndexChanged
        ' The supplier's arrears labels, next supplier sequence number, input control and
        ' temp-save name all follow the newly selected supplier.
        Dim Gysbh As String = Uc_Gys1.GetBh
        GYS.Get_Sqqk(Gysbh, Txtdjbh.Text, lbgys_qkxx, lbgys_qkxx2)
        UC_input_key1.Set_Dwbh = Gysbh
        Txtgyslsh.Text = GYS.Get_New_GysLsh(Gysbh)
        MyTempSave.Mdl_临时文件.Chg_dwmc(TempSave_Djbh_Rq, Uc_Gys1.Getmc)
        ' The payment deadline is the document date plus the supplier's term. A term of 30 gives a
        ' date 30 days after 制单日期.
        dtpfkqx.Value = DTPrq.Value.AddDays(GYS.Gys_Read_Fkqx(Gysbh))
        ' The settlement method falls back in order: the supplier's own method, then
        ' LOC_Str_JSFS_Default_JH, then the first list item. Each choice is used only if the list
        ' contains it.
        Dim val As String = MyProg.OC_DbFiledVal_Ret_StrVal(GYS.Gys_Read_Val(Gysbh, "", "货款结算方式"))
        If IsNothing(val) Then val = ""
        If MyProg.Check_CMB_samp_strval(Me.cmbjsfs, val) Then
            Me.cmbjsfs.Text = val
        ElseIf MyProg.Check_CMB_samp_strval(Me.cmbjsfs, LOC_Str_JSFS_Default_JH) Then
            Me.cmbjsfs.Text = LOC_Str_JSFS_Default_JH
        ElseIf cmbjsfs.Items.Count > 0 Then
            Me.cmbjsfs.SelectedIndex = 0
        End If
        ' The history is refreshed only when it is filtered to the current supplier, because only
        ' then does it depend on the supplier.
        If 进货历史_只显示当前供应商ToolStripMenuItem.Checked Then Dgvjhjr_Load(Cur_bkid, True)
    End Sub

    Private Sub cmbck_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbck.SelectedIndexChanged
        ' The input control is told the warehouse, and each row's 当前仓库库存 is re-read for it.
        UC_input_key1.Set_CKname(cmbck.Text)
        If DGV.Rows.Count = 0 Then Exit Sub
        For I As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(I).Cells("当前仓库库存").Value = Sp.Get_SP_KCSL(DGV.Rows(I).Cells("bkid").Value, cmbck.Text)
        Next
        ' The temp-save records are updated to the new warehouse so a restored document matches.
        MyTempSave.Mdl_临时文件.Chg_CK(TempSave_Djbh_Rq, cmbck.Text)
    End Sub

    Private Sub Frmjh_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        dgvjhjr.Visible = 显示进货历史ToolStripMenuItem.Checked
        ' The cursor starts in the barcode box when the input control is shown.
        If UC_input_key1.Visible Then UC_input_key1.txtbhtm.Focus()
    End Sub

    Private Function Check_Save() As Boolean
        ' The checks run in order, and the first failure shows its message and returns False.
        ' Supplier problems also move the focus to the supplier box.
        If Uc_Gys1.Check_gys_Exist = False Then
            MsgBox("请先选择供应商！")
            Uc_Gys1.Focus()
            Return False
        End If
        If GYS.Check_Stop_gysbh_FLag(Uc_Gys1.GetBh) = True Then
            MessageBox.Show("供应商已被停用,不可以操作!")
            Uc_Gys1.Focus()
            Return False
        End If
        If cmbck.Text = "" Then
            MsgBox("请先选择仓库！")
            cmbck.Focus()
            Return False
        End If
        If DGV.Rows.Count = 0 Then
            MsgBox("您还没有录入商品，不能保存！")
            Return False
        End If
        ' This check is on the text length of the payable amount, including any sign and decimal
        ' point, not on its value.
        If txtyfzk.Text.Length > 12 Then
            MessageBox.Show("数值过大，请检查付款金额、去零金额！")
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If BtnSave.Enabled = False Then Exit Sub
        ' The button is disabled while saving to block repeat clicks. Finally re-enables it even
        ' if Save_dj throws.
        BtnSave.Enabled = False
        Try
            ' The form is cleared only when Save_dj returns a non-empty document number.
            If Save_dj(False) <> "" Then Clear_val(False)
        Finally
            BtnSave.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' 审核待审核单: 存为正式单，返回单据编号
    ''' </summary>
    Public Function Djsh(ByVal djbh As String) As String
        ' Save_dj(True) does the saving, and its document number is returned.
        Return Save_dj(True)
    End Function

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        '未保存的单据: 按设置决定是否可打印
        If BtnSave.Enabled = True And BtnSave.Visible = True Then
            If LOA_Int_dj_nosave_prn = 0 Then
                MessageBox.Show("请先保存单据，再进行打印！")
            Else
                Prn_Dj(YwDj_Type.Jh_ydd, "", False, "")
            End If
        Else
            ' A saved document prints as Jh_zsd, which also raises its print count in Prn_Dj
            ' unless it is only previewed.
            Prn_Dj(YwDj_Type.Jh_zsd, "", False, "")
        End If
    End Sub

    '打印表格中商品的标价签
    Private Sub btnprnbjq_Click(sender As Object, e As EventArgs) Handles btnprnbjq.Click
        If DGV.Rows.Count = 0 Then MessageBox.Show("表格中还没有商品!") : Exit Sub
        ' Bkid and Sl are parallel arrays, one entry per grid row.
        Dim Bkid(DGV.Rows.Count - 1) As Int64, Sl(DGV.Rows.Count - 1) As Int64
        For i As Integer = 0 To DGV.Rows.Count - 1
            Bkid(i) = MyProg.OC_DbFiledVal_Ret_LongVal(DGV.Rows(i).Cells("bkid").Value)
            ' The quantity is converted with CLng, which rounds half to even, so 2.5 becomes 2 and
            ' 3.5 becomes 4.
            Sl(i) = CLng(MyProg.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("数量").Value))
        Next
        Dim frm_spjg As New frmDOC_Tool("打印标价签")
        If frm_spjg Is Nothing OrElse frm_spjg.IsDisposed Then Exit Sub
        frm_spjg.Show()
        ' The form is shown before rows are added, and it is not modal, so this method returns
        ' while the label form stays open.
        frm_spjg.批量增加行(Bkid, Sl)
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        ' The column settings form opens at the mouse position with the current names and
        ' visibility.
        Dim DGV_Menu As New frmDgvMenu(Me, DGV, "", DGVCOL_name, Get_DGVCOL_DispFlag)
        DGV_Menu.Left = Control.MousePosition.X
        DGV_Menu.Top = Control.MousePosition.Y
        DGV_Menu.ShowDialog()
        DGV_Menu.Dispose()
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnFind_dj_Click(sender As Object, e As EventArgs) Handles btnFind_dj.Click
        Dim frm As New Frmjh_Find
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()
    End Sub

    Private Sub btnupdj_click(sender As Object, e As EventArgs) Handles btnupdj.Click
        ' The direction string "up" or "down" picks the neighbouring purchase document relative to
        ' the one shown.
        Look_dj_UpORDown(YwDj_Type.Jh_zsd, Txtdjbh.Text, "up")
    End Sub

    Private Sub btnnextdj_Click(sender As Object, e As EventArgs) Handles btnnextdj.Click
        Look_dj_UpORDown(YwDj_Type.Jh_zsd, Txtdjbh.Text, "down")
    End Sub

    Private Sub 查看本单的结算记录ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看本单的结算记录ToolStripMenuItem.Click
        Look_Dj_Js_History(YwDj_Type.Jh_zsd, Txtdjbh.Text)
    End Sub

    ''' <summary>
    ''' 临时文件中保存的单据读回到表格
    ''' </summary>
    Public Function Load_TempSave_Dj(ByVal Djbh As String) As Boolean
        ' The reader is filled by RunSql, and Finally closes it on every path, including errors.
        Dim Rd As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Records are matched on 生成日期 equal to the given key. This is the same kind of time
            ' key JE_Row_Chg creates for TempSave_Djbh_Rq.
            CNsys.RunSql("select * from 临时单据 where 生成日期='" & Replace(Djbh, "'", "''") & "'", Rd)
            If Not Rd.HasRows Then
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            Dim First As Boolean = True
            Dim Row As New Mdl_全局变量._Ret_Input_Val
            While Rd.Read
                ' The supplier, warehouse, return flag, type and staff fields are taken once, from
                ' the first record. The rest only add rows.
                If First Then
                    Uc_Gys1.SetMc(Rd("单位名称"))
                    If Check_CMB_Val_Exist(cmbck, Rd("仓库")) Then cmbck.Text = Rd("仓库")
                    TH_Flag = Rd("退货")
                    ' A restored document is never treated as voided.
                    ZF_Flag = False
                    Cur_Dj_Type = Rd("业务类型")
                    txtgh.Text = OC_Curr_Gh : txtStoreName.Text = OC_Curr_StoreName
                    Txtgyslsh.Text = GYS.Get_New_GysLsh(Uc_Gys1.GetBh())
                    First = False
                End If
                Row.Bkid = Rd("bkid")
                Row.sl = Rd("数量")
                Row.Dj = Rd("单价")
                Row.Zk = Rd("折扣")
                Row.Bz = ""
                ' Each stored row is added again with its own quantity, price and discount.
                ' Add_row also writes it back to the temp store.
                Add_row(Nothing, Row, True, False, False, True)
            End While
            Return True
        Catch ex As Exception
            MsgBox("读取临时保存单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(Rd) Then Rd.Close()
        End Try
    End Function

    Private Sub 将当前记录保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 将当前记录保存ToolStripMenuItem.Click
        Dim temp_save() As MyInData._Temp_Save_djmx = MyInData.TempSave_Init(DGV)
        ' When TempSave_Init returns Nothing, nothing is saved.
        If temp_save Is Nothing Then Exit Sub
        ' Every row shares one name built from the document number and the current time, so each
        ' save makes a separate set.
        Dim temp_mc As String = "临时文件_进货_" & Txtdjbh.Text & "_" & Now().ToString(OC_format_DateTime)
        For I As Integer = 0 To DGV.Rows.Count - 1
            temp_save(I).ywlx = YwDj_Type.Jh_zsd
            temp_save(I).mc = temp_mc
            temp_save(I).bkid = DGV.Rows(I).Cells("bkid").Value
            temp_save(I).sl = DGV.Rows(I).Cells("数量").Value
            temp_save(I).zk = DGV.Rows(I).Cells("折扣").Value
        Next
        MyInData.Temp_DJ_Save(temp_save)
    End Sub

    Private Sub 读回保存的记录ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 读回保存的记录ToolStripMenuItem.Click
        UC_input_key1.Read_Temp_Save(YwDj_Type.Jh_zsd)
    End Sub

    Private Sub 复制商品与单据到mdb文件ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 复制商品与单据到mdb文件ToolStripMenuItem.Click
        Dim CopySP As New Class_SP
        ' An empty grid stops before anything is exported.
        If DGV.Rows.Count = 0 Then MessageBox.Show("没有商品可以复制！") : Exit Sub
        Dim Copybkid(DGV.Rows.Count - 1) As Long
        ReDim CopySP.Dj_Copyinfo(DGV.Rows.Count - 1)
        For i As Integer = 0 To DGV.Rows.Count - 1
            Dim dr As DataGridViewRow = DGV.Rows(i)
            ' Bkid, quantity, price, discount and note are copied per row, and Copybkid gathers
            ' the product ids for the export call.
            CopySP.Dj_Copyinfo(i).Bkid = dr.Cells("bkid").Value
            CopySP.Dj_Copyinfo(i).SL = dr.Cells("数量").Value
            CopySP.Dj_Copyinfo(i).Dj = dr.Cells("单价").Value
            CopySP.Dj_Copyinfo(i).Zk = dr.Cells("折扣").Value
            CopySP.Dj_Copyinfo(i).Bz = MyProg.OC_DbFiledVal_Ret_StrVal(dr.Cells("备注").Value)
            Copybkid(i) = dr.Cells("bkid").Value
        Next
        CopySP.导出商品与单据到MDB(Copybkid, True)
    End Sub

    Private Sub 从mdb文件导入商品与单据ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 从mdb文件导入商品与单据ToolStripMenuItem.Click
        Dim CopySP As New Class_SP
        CopySP.从文件导入商品("mdb", "单据")
        ' If the import produced no records, the grid is left unchanged.
        If IsNothing(CopySP.Dj_Copyinfo) = True Then Exit Sub
        ' The imported records become Ret_Input_Val, which 批量增加行 then adds to the grid.
        ReDim Ret_Input_Val(UBound(CopySP.Dj_Copyinfo))
        For i As Integer = 0 To UBound(CopySP.Dj_Copyinfo)
            Ret_Input_Val(i).Bkid = CopySP.Dj_Copyinfo(i).Bkid
            Ret_Input_Val(i).sl = CopySP.Dj_Copyinfo(i).SL
            Ret_Input_Val(i).Dj = CopySP.Dj_Copyinfo(i).Dj
            Ret_Input_Val(i).Zk = CopySP.Dj_Copyinfo(i).Zk
            Ret_Input_Val(i).Bz = CopySP.Dj_Copyinfo(i).Bz
            Ret_Input_Val(i).Sou_Text = CopySP.Dj_Copyinfo(i).Bkid.ToString
        Next
        批量增加行(False)
    End Sub

    Private Sub 从Excel文件导入商品与单据_Click(sender As Object, e As EventArgs) Handles 从Excel文件导入商品与单据.Click, 从Excel文件导入商品信息数量折扣金研ToolStripMenuItem.Click
        ' Both Excel menu items share this path. Imported prices and discounts are used, and the
        ' user is prompted about duplicates.
        If MyInData.InData_From_Xlsfile(YwDj_Type.Jh_zsd) = False Then Exit Sub
        IN_Add_SP(True, True)
    End Sub

    ''' <summary>
    ''' 将 MyInData 的 IN_ 数组(IN_Rec_num 为最后下标)中的商品加入表格。
    ''' Use_IN_DjZk_Flag=False 时单价取商品档案的单价，折扣取该供应商的进货折扣。
    ''' </summary>
    Public Function IN_Add_SP(ByVal Use_IN_DjZk_Flag As Boolean, ByVal Prompt_Flag As Boolean) As Boolean
        ' IN_Rec_num is the last index, so -1 means nothing was imported.
        If MyInData.IN_Rec_num < 0 Then Return False
        ReDim Ret_Input_Val(MyInData.IN_Rec_num)
        For i As Integer = 0 To MyInData.IN_Rec_num
            Dim Bkid As Long = MyInData.IN_bkid(i)
            ' A zero bkid is looked up from the imported barcode when one exists at that index.
            If Bkid = 0 AndAlso MyInData.IN_Txm IsNot Nothing AndAlso i <= MyInData.IN_Txm.GetUpperBound(0) Then Bkid = Get_bkid_simp_From_Txm(MyInData.IN_Txm(i), "=", False)
            Ret_Input_Val(i).Bkid = Bkid
            Ret_Input_Val(i).sl = MyInData.IN_SL(i)
            ' The defaults are the product's 单价 and this supplier's 进货折扣. Imported values replace
            ' them only when Use_IN_DjZk_Flag is set and the value is not Con_NotVal.
            Ret_Input_Val(i).Dj = MyProg.OC_DbFiledVal_Ret_DecimalVal(Sp.SP_Read_Val(Bkid, "单价"))
            Ret_Input_Val(i).Zk = Sp.Get_Gys_zk(Bkid, Uc_Gys1.GetBh, "进货折扣")
            If Use_IN_DjZk_Flag Then
                If MyInData.IN_DJ(i) <> MyVal.Con_NotVal Then Ret_Input_Val(i).Dj = MyInData.IN_DJ(i)
                If MyInData.IN_ZK(i) <> MyVal.Con_NotVal Then Ret_Input_Val(i).Zk = MyInData.IN_ZK(i)
            End If
            Ret_Input_Val(i).Bz = ""
            Ret_Input_Val(i).Sou_Text = Bkid.ToString
        Next
        Dim Old_Count As Integer = DGV.Rows.Count
        批量增加行(Prompt_Flag)
        ' True only when the grid gained rows. An import where every item was merged into existing
        ' rows or skipped returns False.
        Return DGV.Rows.Count > Old_Count
    End Function

End Class
