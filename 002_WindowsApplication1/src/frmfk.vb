' Supplier payment form. Find_sp lists the chosen supplier's open purchase, other-income and
' expense documents in one grid, and the user enters a payment (本次付款) and a write-off (本次去零) on
' each row. Dr_Js, Dr_ql and JE_Row_Chg update the row's remaining debt, the txthjfk/txthjql
' totals and the grid's last (total) row together, and update_yfje then shows how much of the
' payment comes from prepayment. save_dj writes each settled row back to its source table and
' creates the payment document in one transaction. Load_Dj and Lock_All turn the form into a
' read-only view of a saved payment, and load_wxxcx_dj fills the grid from an imported pending
' payment.
Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.Wxxcx

Public Class frmfk
    ''' <summary>
    ''' Grid helper for the main grid, set up in Find_sp. The column-header sort handler also calls
    ''' it, so Find_ydd and Load_Dj use their own local helper instead of reconfiguring this one.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New StringBuilder
    Dim Dt As New DataTable
    ''' <summary>
    ''' Supplier whose documents are in the grid. Find_sp sets it, and Check_Save refuses to save if
    ''' the supplier control no longer matches it, so the saved rows always belong to the supplier
    ''' in the header.
    ''' </summary>
    Dim Cur_Gysbh As String = ""
    ''' <summary>
    ''' Number of the imported pending payment loaded by load_wxxcx_dj. save_dj deletes that import
    ''' record only after its commit succeeds.
    ''' </summary>
    Dim wxxcx_in_djbh As String = ""


    Public Sub New()

        InitializeComponent()
        SetIcon(Me)
        ' Without view permission the form closes at once and skips the rest of setup. Without
        ' edit permission it stays open but Save is disabled.
        If Not (OC_Check_Ygqx("采购付款_查看", True, "")) Then
            Me.Close()
            Exit Sub
        End If

        If Not (OC_Check_Ygqx("采购付款", False, "")) Then BtnSave.Enabled = False
        ' Clear_val is the only initialisation step.
        Clear_val()
    End Sub

    ''' <summary>
    ''' Resets the form to a blank new payment and repeats the defaults that depend on the current
    ''' store and login.
    ''' </summary>
    Private Sub Clear_val()
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Fkd, False, True)
        Fill_JSFS(cmbjsfs, YwDj_Type.Fkd, False)
        DTPrq.Value = Now
        cmbdjbz.Text = ""
        txtStoreName.Text = OC_Curr_StoreName
        txtgh.Text = OC_Curr_Gh
        Fill_Yggh_Only_StoreName(cmbjsr, OC_Curr_StoreName, False)
        ' The salesperson list is copied from the handler list just filled, so both combos offer
        ' the same staff of the current store.
        cmb_copy(cmbjsr, cmbywy)
        Fill_Ywdjbz(cmbdjbz)
        Uc_Gys1.Fill_Val(False, btndisp)
        txtcgqk.Text = 0.ToString(LOA_Str_dj_xsd)
        txtyfje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtdqqk.Text = 0.ToString(LOA_Str_dj_xsd)
        txthjfk.Text = 0.ToString(LOA_Str_dj_xsd)
        txthjql.Text = 0.ToString(LOA_Str_dj_xsd)
        txtjyqk.Text = 0.ToString(LOA_Str_dj_xsd)
        DGV.DataSource = Nothing
        ' Mode 5 changes no totals. It only refreshes the total row (if any rows exist) and the
        ' prepayment labels from the zeroed text boxes, and it never touches the row argument, so
        ' Nothing is allowed.
        JE_Row_Chg(5, Nothing, 0, 0)
        txtYdd_je.Text = ""
        txtYdd_num.Text = ""
        UC_ywdj_pic_list1.cls()
        lbdispic_text()

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmPrn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "采购付款", "")
        If frmPrn Is Nothing OrElse frmPrn.IsDisposed Then Exit Sub
        frmPrn.ShowDialog()
        frmPrn.Dispose()
    End Sub
    Sub Find_sp()
        ' Records the supplier that is being listed. Check_Save compares against this value later.
        Cur_Gysbh = Uc_Gys1.GetBh
        If (Cur_Gysbh = "") Then
            MsgBox("请先选择供应商！")
            Exit Sub
        End If

        ' A fresh document number is fetched on every listing, including the re-list that save_dj
        ' triggers after a successful save.
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Fkd, False, True)

        Dim aclsys As New Class_GYS
        Dim Cgje As Decimal
        Dim hjfk As Decimal
        Dim yfje As Decimal
        Dim pdfje As Decimal
        Dim Qkje As Decimal
        aclsys.Get_Gys_Je(Uc_Gys1.GetBh, Cgje, hjfk, yfje, pdfje, Qkje)
        txtcgqk.Text = (Cgje - hjfk - pdfje).ToString(LOA_Str_dj_xsd)
        txtyfje.Text = yfje.ToString(LOA_Str_dj_xsd)
        txtdqqk.Text = Qkje.ToString(LOA_Str_dj_xsd)
        ' Per-session totals start at zero because every row's payment and write-off cells are
        ' zeroed below.
        txthjfk.Text = 0.ToString(LOA_Str_dj_xsd)
        txthjql.Text = 0.ToString(LOA_Str_dj_xsd)
        update_yfje()

        Dim Sumcol_Text = "单据编号"
        Dim Sumcol_hjcols() = {"合计实洋", "已付金额", "去零金额", "未付金额", "本次付款", "本次去零", "剩余欠款"}

        Dim CmdText = ""
        Dim ACmd As OleDb.OleDbDataReader = Nothing
        '-----读表，将表数据置于数据表---
        '----------------------------------------------------- 
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sqljh As String
            Dim sqlqt As String
            Dim sqlfy As String
            '已预付、已审核待处理的单据
            sqljh = ""
            ' Aggregate query, so Read always yields one row: the count and total of this
            ' supplier's pending (待审核) purchase documents, shown as a hint next to the list.
            sqljh = "select count(单据编号) as djnum,sum(合计实洋) as je"
            sqljh = sqljh & " from   [进货待审核单总表] "
            sqljh = sqljh & " where [供应商编号]='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            If Not (IsNothing(ACmd)) Then ACmd.Close()
            CNmain.RunSql(sqljh.ToString, ACmd)
            ACmd.Read()
            txtYdd_je.Text = OC_DbFiledVal_Ret_DecimalVal(ACmd("je")).ToString(LOA_Str_dj_xsd)
            txtYdd_num.Text = OC_DbFiledVal_Ret_IntegetVal(ACmd("djnum")).ToString

            sqljh = "select 日期,  业务类型,单据编号,门店名称,付款期限,合计数量,合计码洋,合计实洋,已付款 as 已付金额,去零 as 去零金额,应付款 as 未付金额,单据备注"
            sqljh = sqljh & " from   [进货总表] "
            sqljh = sqljh & " where [供应商编号]='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            ' Unless "show all" is ticked, only documents with a non-zero balance are listed. The
            ' same filter is repeated for each of the three sources.
            If Not (chkdisp_all.Checked) Then
                sqljh = sqljh & " and [应付款]<>0"
            End If

            If (TxtJh_Djbh.Text <> "") Then
                sqljh = sqljh & " and [单据编号] ='" & Replace(TxtJh_Djbh.Text, "'", "''") & "'"
            End If
            ' Only this purchase query filters on 作废.
            sqljh = sqljh & " and [作废]='" & YwDj_Zt.YXDJ & "'"

            sqlqt = ""
            ' In the union, column names come from the first select and the others match by
            ' position. This select's 收款期限/已收金额/未收金额 therefore land in 付款期限/已付金额/未付金额, and the
            ' business-type literal marks the row so save_dj can route it back to 其它收入.
            sqlqt = "select distinct 日期,'" & YwDj_Type.Qtsr & "' as 业务类型,单据编号 ,门店名称 ,'' as 收款期限,0 as 合计数量, 合计金额 as 合计码洋,合计金额,已收款 as 已收金额,去零 as 去零金额,应收款 as 未收金额,单据备注"
            sqlqt = sqlqt & " from   [其它收入] "
            sqlqt = sqlqt & " where 单位类型='供应商' and 单位类型_单位编号='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            If Not (chkdisp_all.Checked) Then
                sqlqt = sqlqt & " and [应收款]<>0"
            End If
            If (TxtJh_Djbh.Text <> "") Then
                sqlqt = sqlqt & " and [单据编号] ='" & Replace(TxtJh_Djbh.Text, "'", "''") & "'"

            End If

            sqlfy = ""
            ' Expense amounts are multiplied by -1 so they appear as negative balances in the
            ' grid. save_dj multiplies them by -1 again when writing back to 费用支出.
            sqlfy = "select distinct 日期,'" & YwDj_Type.Fyzc & "' as 业务类型,单据编号 ,门店名称  ,'' as 收款期限,0 as 合计数量, 合计金额 * -1 as 合计码洋,合计金额 * -1,已付款 * -1 as 已收金额,去零 * -1 as 去零金额,应付款 * -1 as 未收金额,单据备注"
            sqlfy = sqlfy & " from   [费用支出] "
            sqlfy = sqlfy & " where 单位类型='供应商' and 单位类型_单位编号='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            If Not (chkdisp_all.Checked) Then
                sqlfy = sqlfy & " and [应付款]<>0"
            End If
            If (TxtJh_Djbh.Text <> "") Then
                sqlfy = sqlfy & " and [单据编号] ='" & Replace(TxtJh_Djbh.Text, "'", "''") & "'"
            End If

            sqljh = "(" & sqljh & ") union all (" & sqlqt & ") union all (" & sqlfy & ")"
            ' The ORDER BY applies to the whole union, so rows from all three sources are
            ' interleaved by date and then document number.
            sqljh = sqljh & " order by [日期],[单据编号]"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            If Not (IsNothing(ACmd)) Then ACmd.Close()
            CNmain.RunSql(sqljh.ToString, ACmd)
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = ACmd
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            ' These four columns are added after the reader fill but before the total row is
            ' built, because the sum-column list passed above includes three of them.
            Dt.Columns.Add("本次付款", GetType(Decimal))
            Dt.Columns.Add("本次去零", GetType(Decimal))
            Dt.Columns.Add("剩余欠款", GetType(Decimal))
            Dt.Columns.Add("点击结清", GetType(String))
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            DGV.ReadOnly = False
            ' Only the payment and write-off columns stay editable; every other column is locked.
            For I = 0 To DGV.Columns.Count - 1
                Select Case DGV.Columns(I).Name
                    Case "本次付款", "本次去零"
                        DGV.Columns(I).ReadOnly = False
                    Case Else
                        DGV.Columns(I).ReadOnly = True
                End Select
            Next

            ' The last row is the total row. JE_Row_Chg keeps its values in step, so it is locked
            ' against typing.
            DGV.Rows(DGV.Rows.Count - 1).ReadOnly = True
            For R = 0 To DGV.Rows.Count - 1
                DGV.Rows(R).Cells("本次付款").Value = 0
                DGV.Rows(R).Cells("本次去零").Value = 0
                ' Remaining debt starts equal to the unpaid amount, because payment and write-off
                ' are both zero.
                DGV.Rows(R).Cells("剩余欠款").Value = DGV.Rows(R).Cells("未付金额").Value
                If (R <> DGV.Rows.Count - 1) Then DGV.Rows(R).Cells("点击结清").Value = "点击结清"
            Next


            ' The note column's lock depends on a separate permission. save_dj writes this cell
            ' back to the source document, so only users with that right may edit it.
            DGV.Columns("单据备注").ReadOnly = Not (OC_Check_Ygqx("采购进货_正式单_修改备注", False, ""))
            OC_Set_DGV_InputCol_Backcolor()
            ' Syncs the total row with the freshly zeroed totals.
            JE_Row_Chg(5, Nothing, 0, 0)
            ' Set after JE_Row_Chg so the total row's click cell carries the "settle all" text
            ' used by DGV_CellMouseClick.
            DGV.Rows(DGV.Rows.Count - 1).Cells("点击结清").Value = "点击全部结清"

            '单据备注列移到最后
            DGV.Columns("单据备注").DisplayIndex = DGV.ColumnCount - 1
        Catch EX As Exception
            MsgBox("查找付款单出错！" & vbCrLf & vbCrLf & EX.Message, MsgBoxStyle.Critical)
        Finally
            If Not (IsNothing(ACmd)) Then ACmd.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub BtnLook_Ydd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook_Ydd.Click
        Find_ydd()
    End Sub
    ''' <summary>
    ''' Shows the supplier's pending purchase documents (the same set counted in Find_sp) in a
    ''' separate modal grid. The main grid and its totals are left as they are.
    ''' </summary>
    Private Sub Find_ydd()
        If (Uc_Gys1.GetBh = "") Then
            MsgBox("请先选择供应商！")
            Exit Sub
        End If
        Dim Sumcol_Text = "单据编号"
        Dim Sumcol_hjcols() = {"合计实洋"}

        Dim CmdText = ""
        Dim ACmd As OleDb.OleDbDataReader = Nothing
        '-----读表，将表数据置于数据表---
        '----------------------------------------------------- 
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmD As New frmDgv(YwDj_Type.Jh_ydd)
            ' A local helper that shadows the field of the same name, so the main grid's sort
            ' helper still points at DGV.
            Dim CLass_Dgv As New Class_SQLRD_DT_DGV

            Dim sqljh As String = ""

            sqljh = ""
            sqljh = "select 日期,  业务类型,单据编号,付款期限,合计实洋 "
            sqljh = sqljh & " from   [进货待审核单总表] "
            sqljh = sqljh & " where [供应商编号]='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            sqljh = sqljh & " and [作废]='" & YwDj_Zt.YXDJ & "'"
            sqljh = sqljh & " order by [日期],[单据编号]"
            CNmain.RunSql(sqljh.ToString, ACmd)
            ' This reassigns the form's Dt field, although the new table is bound only to the
            ' dialog's grid.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = ACmd
            CLass_Dgv.T_Dgv = frmD.DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            frmD.DGV.ReadOnly = True
            frmD.Text = Uc_Gys1.Getmc & "的采购待审核单"

            frmD.LBmain.Text = frmD.Text


            frmD.ShowDialog()
        Catch EX As Exception
            MsgBox("列出预订单失败！" & vbCrLf & vbCrLf & EX.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not (IsNothing(ACmd)) Then ACmd.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shades every non-input column grey. The note column is shaded only when the permission check
    ''' has left it read-only.
    ''' </summary>
    Private Sub OC_Set_DGV_InputCol_Backcolor()
        For I = 0 To DGV.Columns.Count - 1
            If (DGV.Columns(I).Name <> "本次付款") And (DGV.Columns(I).Name <> "本次去零") And (DGV.Columns(I).Name <> "单据备注") Then DGV.Columns(I).DefaultCellStyle.BackColor = Color.WhiteSmoke
        Next
        If (DGV.Columns("单据备注").ReadOnly) Then DGV.Columns("单据备注").DefaultCellStyle.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' A click on the 点击结清 column fills the row's payment with its full unpaid amount and clears
    ''' its write-off. A click on the total row does this for every row.
    ''' </summary>
    Private Sub DGV_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        If (DGV.ReadOnly) Then Exit Sub
        Dim SelR As Integer
        SelR = e.RowIndex
        If (e.ColumnIndex < 0) Then
            Exit Sub
        End If
        Dim ColName As String
        ColName = DGV.Columns(e.ColumnIndex).Name.ToString
        If ColName = "点击结清" Then
            Try
                If (e.RowIndex = DGV.Rows.Count - 1) Then
                    '点击合计行，全部结清
                    For Each dr As DataGridViewRow In DGV.Rows

                        ' The write-off is cleared first so that Dr_Js, which subtracts the
                        ' current write-off, leaves a remaining debt of exactly zero.
                        Dr_ql(dr, 0)
                        Dr_Js(dr, dr.Cells("未付金额").Value)
                    Next
                Else
                    Dr_ql(DGV.Rows(e.RowIndex), 0)
                    Dr_Js(DGV.Rows(e.RowIndex), DGV.Rows(e.RowIndex).Cells("未付金额").Value)

                End If
            Catch ex As Exception
                MsgBox("点击结清错误:", MsgBoxStyle.Information)
            End Try
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sets a row's payment and recomputes its remaining debt as unpaid - new payment - current
    ''' write-off. It then passes the old payment and write-off to JE_Row_Chg mode 3 so only the
    ''' difference reaches the totals. Example: unpaid 100, write-off 2, old payment 30, new payment
    ''' 98 gives remaining 0, and txthjfk grows by 68.
    ''' </summary>
    Private Sub Dr_Js(ByVal Dr As DataGridViewRow, ByVal Jsje As Decimal)
        Dim cu_bcfk As Decimal = 0
        Dim cu_bcql As Decimal = 0
        If IsNumeric(Dr.Cells("本次付款").Value) Then cu_bcfk = Dr.Cells("本次付款").Value
        If IsNumeric(Dr.Cells("本次去零").Value) Then cu_bcql = Dr.Cells("本次去零").Value

        Dr.Cells("本次付款").Value = Jsje
        Dr.Cells("剩余欠款").Value = Dr.Cells("未付金额").Value - Jsje - cu_bcql
        JE_Row_Chg(3, Dr, cu_bcfk, cu_bcql)

    End Sub
    ''' <summary>
    ''' Mirror of Dr_Js for the write-off. Remaining becomes unpaid - current payment - new
    ''' write-off, and the totals shift by new write-off minus old write-off.
    ''' </summary>
    Private Sub Dr_ql(ByVal Dr As DataGridViewRow, ByVal Qlje As Decimal)
        Dim cu_bcfk As Decimal = 0
        Dim cu_bcql As Decimal = 0
        If IsNumeric(Dr.Cells("本次付款").Value) Then cu_bcfk = Dr.Cells("本次付款").Value
        If IsNumeric(Dr.Cells("本次去零").Value) Then cu_bcql = Dr.Cells("本次去零").Value

        Dr.Cells("本次去零").Value = Qlje
        Dr.Cells("剩余欠款").Value = Dr.Cells("未付金额").Value - cu_bcfk - Qlje
        JE_Row_Chg(3, Dr, cu_bcfk, cu_bcql)


    End Sub

    ''' <summary>
    ''' Runs when the user leaves an edited payment or write-off cell. An empty entry counts as 0,
    ''' and text that cannot convert to Decimal throws, which cancels the edit and keeps focus in
    ''' the cell.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If (DGV.ReadOnly) Then Exit Sub
        Dim dblBCSL As Decimal = 0
        Try
            Dim ColName As String
            ColName = DGV.Columns(e.ColumnIndex).Name.ToString
            If ColName = "本次付款" Then
                If (e.FormattedValue.ToString <> "") Then dblBCSL = e.FormattedValue.ToString
                ' Dr_Js reads the cell's previous committed value as the old amount, so validating
                ' an unchanged cell applies a zero delta.
                Dr_Js(DGV.Rows(e.RowIndex), dblBCSL)
            ElseIf ColName = "本次去零" Then
                If (e.FormattedValue.ToString <> "") Then dblBCSL = e.FormattedValue.ToString
                Dr_ql(DGV.Rows(e.RowIndex), dblBCSL)
            End If
        Catch ex As Exception
            e.Cancel = True
            MsgBox("要求录入数字！", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Adjusts the running totals by mode: 1 adds the row's amounts, 2 subtracts them, 3 swaps the
    ''' given old amounts for the row's current ones, 4 zeroes the totals, and 5 leaves them alone.
    ''' After any mode it copies the totals into the total row, sets that row's remaining to unpaid
    ''' - payment - write-off, and refreshes the prepayment display.
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Soufkje As Decimal, ByVal Souqlje As Decimal)
        Dim Bcfkje As Decimal = 0
        Dim Bcqlje As Decimal = 0
        Dim hj_bcfkje As Decimal = 0
        Dim hj_bcqlje As Decimal = 0

        ' The text boxes act as the running-total store. Non-numeric text counts as 0.
        If IsNumeric(txthjfk.Text) Then hj_bcfkje = txthjfk.Text
        If IsNumeric(txthjql.Text) Then hj_bcqlje = txthjql.Text

        Select Case Row_Proc
            Case 1
                If IsNumeric(dr.Cells("本次付款").Value) Then Bcfkje = dr.Cells("本次付款").Value
                If IsNumeric(dr.Cells("本次去零").Value) Then Bcqlje = dr.Cells("本次去零").Value
                txthjfk.Text = (hj_bcfkje + Bcfkje).ToString(LOA_Str_dj_xsd)
                ' The write-off total uses a different number format from the payment total.
                txthjql.Text = (hj_bcqlje + Bcqlje).ToString(OC_format_Num)
            Case 3
                If IsNumeric(dr.Cells("本次付款").Value) Then Bcfkje = dr.Cells("本次付款").Value
                If IsNumeric(dr.Cells("本次去零").Value) Then Bcqlje = dr.Cells("本次去零").Value
                ' Example: totals 200 and 5, row changed from (30, 2) to (98, 0), giving 200 - 30
                ' + 98 = 268 and 5 - 2 + 0 = 3.
                txthjfk.Text = (hj_bcfkje - Soufkje + Bcfkje).ToString(LOA_Str_dj_xsd)
                txthjql.Text = (hj_bcqlje - Souqlje + Bcqlje).ToString(OC_format_Num)
            Case 2
                If IsNumeric(dr.Cells("本次付款").Value) Then Bcfkje = dr.Cells("本次付款").Value
                If IsNumeric(dr.Cells("本次去零").Value) Then Bcqlje = dr.Cells("本次去零").Value
                txthjfk.Text = (hj_bcfkje - Bcfkje).ToString(LOA_Str_dj_xsd)
                txthjql.Text = (hj_bcqlje - Bcqlje).ToString(OC_format_Num)
            Case 4
                txthjfk.Text = 0.ToString(LOA_Str_dj_xsd)
                txthjql.Text = 0.ToString(OC_format_Num)

            Case 5

        End Select

        If (DGV.Rows.Count > 0) Then
            DGV.Rows(DGV.Rows.Count - 1).Cells("本次付款").Value = OC_DbFiledVal_Ret_DecimalVal(txthjfk.Text)
            DGV.Rows(DGV.Rows.Count - 1).Cells("本次去零").Value = OC_DbFiledVal_Ret_DecimalVal(txthjql.Text)
            DGV.Rows(DGV.Rows.Count - 1).Cells("剩余欠款").Value = DGV.Rows(DGV.Rows.Count - 1).Cells("未付金额").Value - DGV.Rows(DGV.Rows.Count - 1).Cells("本次付款").Value - DGV.Rows(DGV.Rows.Count - 1).Cells("本次去零").Value
        End If
        update_yfje()
    End Sub

    ''' <summary>
    ''' Splits the payment total between prepayment and new cash and sets the projected debt
    ''' (txtjyqk). When chkuse_yfk is unticked, prepayment counts as zero.
    ''' </summary>
    Private Sub update_yfje()
        lbyfje_use1.Text = ""
        lbyfje_use2.Text = ""
        Dim YFK_je = OC_DbFiledVal_Ret_DecimalVal(txtyfje.Text)
        Dim Bcfk_je = OC_DbFiledVal_Ret_DecimalVal(txthjfk.Text)
        Dim total_qkje = OC_DbFiledVal_Ret_DecimalVal(txtdqqk.Text)
        Dim bcql_je = OC_DbFiledVal_Ret_DecimalVal(txthjql.Text)
        If Not (chkuse_yfk.Checked) Then YFK_je = 0

        If (YFK_je > 0) Then
            ' Example: prepayment 50, payment 80, write-off 2, current debt 300. All 50 comes from
            ' prepayment, 30 is paid out, the projected debt is 300 - 2 - 30 = 268, and prepayment
            ' left is 0.
            If (Bcfk_je >= YFK_je) Then
                lbyfje_use1.Text = "【从预付款扣:" & txtyfje.Text
                lbyfje_use2.Text = "【实际只付出:" & (Bcfk_je - YFK_je).ToString(LOA_Str_dj_xsd) & "】"
                txtjyqk.Text = (total_qkje - bcql_je - (Bcfk_je - YFK_je)).ToString(LOA_Str_dj_xsd)
            Else
                ' Example: prepayment 50, payment 30, write-off 2, debt 300. The whole 30 comes
                ' from prepayment, 0 is paid out, the projected debt is 300 - 2 = 298, and
                ' prepayment left is 20.
                lbyfje_use1.Text = "【从预付款扣:" & (Bcfk_je).ToString(LOA_Str_dj_xsd)
                lbyfje_use2.Text = "【实际只付出:" & 0.ToString(LOA_Str_dj_xsd) & "】"
                txtjyqk.Text = (total_qkje - bcql_je).ToString(LOA_Str_dj_xsd)
            End If
            ' Completes the bracket opened in either branch. A used-up prepayment shows as 0.00
            ' rather than a negative number.
            lbyfje_use1.Text = lbyfje_use1.Text & "，预付款剩余:" & IIf(YFK_je - Bcfk_je <= 0, "0.00", (YFK_je - Bcfk_je).ToString(LOA_Str_dj_xsd)) & "】"
        Else
            ' Without prepayment, both the payment and the write-off reduce the current debt
            ' directly.
            txtjyqk.Text = (total_qkje - Bcfk_je - bcql_je).ToString(LOA_Str_dj_xsd)
        End If



    End Sub
    ''' <summary>
    ''' 一次表格点击排序，一次恢复原有排列
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()

    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim FrmdgvMenu As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        FrmdgvMenu.Left = MousePosition.X
        FrmdgvMenu.Top = MousePosition.Y
        FrmdgvMenu.ShowDialog()
        FrmdgvMenu.Dispose()
    End Sub


    ''' <summary>
    ''' Opens the source document of the selected row. The total row is rejected because it has no
    ''' document.
    ''' </summary>
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlook.Click
        Dim YwDj_Bh As String = ""

        If (IsNothing(DGV.CurrentRow)) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        If (DGV.CurrentRow.Index = DGV.Rows.Count - 1) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        ' Grids loaded by Load_Dj name the source number 业务单据编号, while Find_sp grids call it 单据编号,
        ' so both layouts are handled.
        If Check_DGV_ColName_Exist_Flag(DGV, "业务单据编号") Then
            YwDj_Bh = DGV.CurrentRow.Cells("业务单据编号").Value.ToString
        Else
            YwDj_Bh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        End If

        Dim YwDj_Lx = DGV.CurrentRow.Cells("业务类型").Value.ToString
        Look_YWDJ(YwDj_Lx, YwDj_Bh, False, False)

    End Sub

    ''' <summary>
    ''' Loads an imported pending payment: header values from the summary table, then Find_sp lists
    ''' the supplier's documents, then each detail line is applied to the matching grid row. Returns
    ''' False when the number is not in the summary table or reading fails.
    ''' </summary>
    Public Function load_wxxcx_dj(ByVal djbh As String) As Boolean
        ' Stored before the lookup so that a later successful save removes this import record.
        wxxcx_in_djbh = djbh
        Dim aCmd As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select 传入时间,业务类型,单位编号,单据编号,合计数量,合计码洋,合计金额 as 合计实洋,备注,仓库,传入帐号  from 单据待处理导入汇总 where  业务类型='付款单' and 单据编号='" & Replace(djbh, "'", "''") & "'", aCmd)
            If Not (aCmd.HasRows) Then

                Return False
            End If
            aCmd.Read()
            Uc_Gys1.SetBh(aCmd("单位编号").ToString)
            If (IsDate(aCmd("传入时间"))) Then DTPrq.Value = aCmd("传入时间")
            ' The import's 仓库 field supplies the settlement method, and its 备注 supplies the
            ' document note.
            cmbjsfs.Text = aCmd("仓库").ToString
            cmbdjbz.Text = aCmd("备注").ToString
            ' The grid must be listed before the detail lines are applied, since they can only
            ' match rows that already exist.
            Find_sp()
            ' The reader is closed before it is reused for the detail query.
            If Not (IsNothing(aCmd)) Then aCmd.Close()
            CNmain.RunSql("select 条形码,备注,数量,数量2  from 单据待处理导入明细 where  业务类型='付款单' and 单据编号='" & Replace(djbh, "'", "''") & "'", aCmd)
            Dim WXXCXtxm As String
            Dim WXXCXbz As String
            Dim WXXCXfkje As Decimal
            Dim WXXCXqlje As Decimal
            While aCmd.Read
                ' In the detail table, 条形码 holds the target document number and 备注 its business
                ' type. 数量 and 数量2 are the payment and write-off amounts.
                WXXCXtxm = aCmd("条形码")
                WXXCXbz = aCmd("备注")
                WXXCXfkje = OC_DbFiledVal_Ret_DecimalVal(aCmd("数量"))
                WXXCXqlje = OC_DbFiledVal_Ret_DecimalVal(aCmd("数量2"))
                For Each dr As DataGridViewRow In DGV.Rows
                    ' Skips rows with no business type, such as a total row whose type cell is
                    ' empty.
                    If (IsNothing(dr.Cells("业务类型").Value) Or IsDBNull(dr.Cells("业务类型").Value)) Then Continue For
                    If ((dr.Cells("业务类型").Value = WXXCXbz) And (dr.Cells("单据编号").Value = WXXCXtxm)) Then
                        ' Zero amounts are not applied, so a line with only a write-off leaves the
                        ' row's payment unchanged.
                        If WXXCXfkje <> 0 Then
                            Dr_Js(dr, WXXCXfkje)
                        End If
                        If WXXCXqlje <> 0 Then
                            Dr_ql(dr, WXXCXqlje)
                        End If
                    End If
                Next
            End While

            Return True
        Catch ex As Exception
            MessageBox.Show("读取单据失败" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not (IsNothing(aCmd)) Then aCmd.Close()

        End Try
    End Function
    Private Sub btndisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndisp.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' Pre-save checks in order: supplier chosen, supplier unchanged since listing, settlement
    ''' method set, and at least one document row besides the total row.
    ''' </summary>
    Private Function Check_Save() As Boolean
        If Not (Uc_Gys1.Check_gys_Exist) Then
            MsgBox("您还没有选择供应商，不能保存！")
            Uc_Gys1.Focus()
            Return False
        End If
        If Not (Uc_Gys1.GetBh = Cur_Gysbh) Then
            MessageBox.Show("您当前选择的供应商与表格中的单据不相符，请重新列出单据 或是 选择单据的供应商！")
            Uc_Gys1.Focus()
            Return False
        End If
        If cmbjsfs.Text = "" Then
            MsgBox("您还没有选择结算方式，不能保存！")
            cmbjsfs.Focus()
            Return False
        End If
        ' One row means only the total row exists, so nothing was listed.
        If DGV.DataSource Is Nothing Or DGV.Rows.Count <= 1 Then
            MessageBox.Show("您还没有列出单据，不能保存！")
            btndisp.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' Disabling the button during the save blocks double-clicks. Exceptions are swallowed
            ' here because save_dj reports its own failures, and the button is re-enabled on every
            ' exit.
            If (BtnSave.Enabled = False) Then Exit Sub
            BtnSave.Enabled = False
            save_dj()
        Catch ex As Exception
        Finally
            BtnSave.Enabled = True
        End Try

    End Sub
    ''' <summary>
    ''' Saves the payment in one transaction. It updates each settled source document, then adds the
    ''' payment document with its detail lines, then changes the supplier balance, then saves the
    ''' pictures. Any False result jumps to CommTran, which rolls back, and an exception rolls back
    ''' in the Catch.
    ''' </summary>
    Private Function save_dj() As Boolean
        If Not (Check_Save()) Then Return False
        ' END_QCJZ and Check_JZ_Date run before the transaction starts, so a refusal here needs no
        ' rollback.
        If Not (END_QCJZ(False)) Then Return False
        If Not (Check_JZ_Date(DTPrq.Value)) Then Return False
        If (MessageBox.Show("您确认保存吗？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No) Then Return False
        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            ' The text boxes are converted implicitly to Decimal. Non-numeric text throws inside
            ' the Try and rolls back.
            Dim Yfje As Decimal = txtyfje.Text
            Dim Bcfkje As Decimal = txthjfk.Text
            Dim Bcqlje As Decimal = txthjql.Text
            If (Not chkuse_yfk.Checked) Then Yfje = 0
            '_DJStruct_Fkd_ZB;_DJStruct_Fkd_mx
            Dim ZBstruct As New _DJStruct_Fkd_ZB
            ZBstruct.djbh = ""
            ZBstruct.DjType = YwDj_Type.Fkd
            ZBstruct.DjType_djbh = ""
            ZBstruct.DwType = YwDj_DwType.Gys
            ZBstruct.DwType_Dwbh = Cur_Gysbh
            ' Splits the payment into cash and prepayment the same way update_yfje displays it.
            ' Example: prepayment 50, payment 80 gives Fkje 30 and Dec_YFkje 50; prepayment 100,
            ' payment 80 gives Fkje 0 and Dec_YFkje 80.
            If (Yfje <= 0) Then
                ZBstruct.Fkje = Bcfkje
                ZBstruct.Dec_YFkje = 0
            ElseIf Yfje >= Bcfkje Then
                ZBstruct.Fkje = 0
                ZBstruct.Dec_YFkje = Bcfkje
            Else
                ZBstruct.Fkje = Bcfkje - Yfje
                ZBstruct.Dec_YFkje = Yfje
            End If

            ZBstruct.StoreName = OC_Curr_StoreName
            ZBstruct.Gh = OC_Curr_Gh
            ZBstruct.Jsr = cmbjsr.Text
            ZBstruct.Ywy = cmbywy.Text
            ZBstruct.Jsfs = cmbjsfs.Text
            ZBstruct.Qlje = Bcqlje
            ZBstruct.DjJe = 0
            ZBstruct.Rq = DTPrq.Value
            ZBstruct.Jqbh = OC_Curr_jqbh
            ZBstruct.ZF_state = YwDj_Zt.YXDJ
            ZBstruct.cz_bz = ""
            ' The note records how much was taken from prepayment, using the same three cases as
            ' the amount split above.
            If Yfje <= 0 Then
                ZBstruct.Bz = cmbdjbz.Text


            ElseIf Yfje >= Bcfkje Then
                ZBstruct.Bz = "从预付款中扣除:" & txthjfk.Text & ",  " & cmbdjbz.Text
            Else
                ZBstruct.Bz = "从预付款中扣除:" & txtyfje.Text & ",实际只付出:" & (Bcfkje - Yfje).ToString(LOA_Str_dj_xsd) & "  " & cmbdjbz.Text
            End If

            Dim MXstruct() As _DJStruct_Fkd_mx = Nothing
            Dim Mxcount As Integer = -1
            ' Stops at Count - 2 so the total row is never saved as a detail line.
            For aI As Integer = 0 To DGV.Rows.Count - 2
                Dim dr As DataGridViewRow = DGV.Rows(aI)
                ' Unless "save rows without amounts" is ticked, rows with both payment and
                ' write-off at zero are left out.
                If Not (chksave_noje.Checked) Then
                    If OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次付款").Value) = 0 And OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次去零").Value) = 0 Then Continue For
                End If
                Mxcount += 1
                ' The array grows by one per kept row. Xh stores the grid index aI, so sequence
                ' numbers can skip values when rows are left out.
                ReDim Preserve MXstruct(Mxcount)
                MXstruct(Mxcount).BcFkje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次付款").Value)
                MXstruct(Mxcount).BcQlje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次去零").Value)
                MXstruct(Mxcount).djbh = ""
                MXstruct(Mxcount).Fkqx = dr.Cells("付款期限").Value
                MXstruct(Mxcount).Ywlx = dr.Cells("业务类型").Value.ToString
                MXstruct(Mxcount).Ywlx_djbh = dr.Cells("单据编号").Value.ToString
                MXstruct(Mxcount).New_Qkje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("剩余欠款").Value)
                MXstruct(Mxcount).Rq = dr.Cells("日期").Value
                MXstruct(Mxcount).Sou_Qkje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("未付金额").Value)
                MXstruct(Mxcount).Xh = aI
                MXstruct(Mxcount).Zje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("合计实洋").Value)
                SqlStr = New System.Text.StringBuilder
                Select Case MXstruct(Mxcount).Ywlx
                    ' Each row updates its source table by business type, adding this session's
                    ' amounts to the paid and write-off totals and setting the balance to the
                    ' row's remaining debt. These updates run before Fkd_Add but inside the same
                    ' transaction.
                    Case YwDj_Type.Qtsr
                        SqlStr.Append("update [其它收入] set [已收款]=[已收款] + ").Append(MXstruct(Mxcount).BcFkje) _
                        .Append(" ,[去零]=[去零] + ").Append(MXstruct(Mxcount).BcQlje) _
                        .Append(" ,[应收款]=").Append(MXstruct(Mxcount).New_Qkje) _
                        .Append(",单据备注='").Append(Replace(dr.Cells("单据备注").Value.ToString, "'", "''")) _
                        .Append("',结算方式='").Append(Replace(cmbjsfs.Text, "'", "''")) _
                        .Append("' where [单据编号]='").Append(Replace(MXstruct(Mxcount).Ywlx_djbh, "'", "''")).Append("'")
                    Case YwDj_Type.Fyzc
                        ' Expense rows were negated in Find_sp, so every amount is multiplied by
                        ' -1 again to write the table's own sign back.
                        SqlStr.Append("update [费用支出] set [已付款]=[已付款] + ").Append(MXstruct(Mxcount).BcFkje * -1) _
                       .Append(" ,[去零]=[去零] + ").Append(MXstruct(Mxcount).BcQlje * -1) _
                           .Append(" ,[应付款]=").Append(MXstruct(Mxcount).New_Qkje * -1) _
                             .Append(",单据备注='").Append(Replace(dr.Cells("单据备注").Value.ToString, "'", "''")) _
                             .Append("',结算方式='").Append(Replace(cmbjsfs.Text, "'", "''")) _
                           .Append("' where [单据编号]='").Append(Replace(MXstruct(Mxcount).Ywlx_djbh, "'", "''")).Append("'")
                    Case Else
                        SqlStr.Append("update [进货总表] set [已付款]=[已付款] + ").Append(MXstruct(Mxcount).BcFkje) _
                       .Append(" ,[去零]=[去零] + ").Append(MXstruct(Mxcount).BcQlje) _
                           .Append(" ,[应付款]=").Append(MXstruct(Mxcount).New_Qkje) _
                             .Append(",单据备注='").Append(Replace(dr.Cells("单据备注").Value.ToString, "'", "''")) _
                             .Append("',结算方式='").Append(Replace(cmbjsfs.Text, "'", "''")) _
                           .Append("' where [单据编号]='").Append(Replace(MXstruct(Mxcount).Ywlx_djbh, "'", "''")).Append("'")
                End Select

                CNmain.RunSql(SqlStr.ToString)
            Next

            ' If no row qualified, the source updates are empty and the transaction is rolled back
            ' through CommTran.
            If Mxcount = -1 Then
                MessageBox.Show("你还没有对表格中的单据进行结算!")
                GoTo CommTran
            End If
            Dim djbh As String = ""
            ' Fkd_Add returns the new document number. An empty result counts as failure and rolls
            ' back.
            djbh = Fkd_Add(ZBstruct, MXstruct)
            If (djbh = "") Then GoTo CommTran
            Txtdjbh.Text = djbh
            Dim aclsys As New Class_GYS
            If Yfje > 0 Then
                ' The third argument is the prepayment change: minus the payment when prepayment
                ' covers it all, otherwise minus the whole prepayment. Example: prepayment 50,
                ' payment 80 gives -50.
                If Not (aclsys.Gys_Je_Chg(Cur_Gysbh, 0, Bcfkje, IIf(Yfje >= Bcfkje, -1 * Bcfkje, -1 * Yfje), Bcqlje)) Then GoTo CommTran
            Else
                If Not (aclsys.Gys_Je_Chg(Cur_Gysbh, 0, Bcfkje, 0, Bcqlje)) Then GoTo CommTran
            End If
            If Not (ywdj_pic.ywdj_save(YwDj_Type.Fkd, Txtdjbh.Text, UC_ywdj_pic_list1)) Then GoTo CommTran
            CNmain.Commit()
            ' The imported record is removed only after the commit, so a failed save leaves it
            ' available.
            If (wxxcx_in_djbh <> "") Then MDL_wxxcx.deldj(wxxcx_in_djbh)
            MsgBox("单据保存操作成功！")
            ' Re-lists the supplier's documents, which refreshes balances and fetches a new
            ' document number for the next payment.
            btndisp_Click(btndisp, Nothing)
            UC_ywdj_pic_list1.cls()
            lbdispic_text()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据保存操作失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
' Reached only through GoTo. The Finally block has already run when the jump leaves the Try, and
' this label rolls back the open transaction.
CommTran:
        CNmain.Rollback()
        Me.Cursor = Cursors.Default
        Return False
    End Function
    ''' <summary>
    ''' Shows a saved payment read-only: the header from 付款单, the detail lines from 付款单明细 in 序号
    ''' order, and the pictures. Every exit passes through the Finally block, so the form is locked
    ''' even when the number is not found or reading fails.
    ''' </summary>
    Public Function Load_Dj(ByVal Djbh As String) As Boolean

        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select * from [付款单]")
        SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("'")
        Me.Cursor = Cursors.WaitCursor
        Dim Cn_Val As New _Ret_Input_Val
        Dim aclys As New Class_GYS
        Dim aRd As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, aRd)
            If Not (aRd.HasRows) Then
                If Not (IsNothing(aRd)) Then aRd.Close()
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            aRd.Read()
            Dim ZFZT As String = OC_DbFiledVal_Ret_StrVal(aRd("作废"))
            ' A voided document turns the panel red and shows the void note. The void button is
            ' offered only for documents that are not voided.
            If ZFZT = YwDj_Zt.ZFDJ Then
                Panmain.BackColor = Color.Red
                lbzf.Visible = True
                lbzf_bz.Visible = True
                lbzf_bz.Text = OC_DbFiledVal_Ret_StrVal(aRd("操作说明"))
                btnzf.Visible = False
            Else
                btnzf.Visible = True
            End If

            Uc_Gys1.SetBh(aRd("单位类型_单位编号"))
            Txtdjbh.Text = aRd("单据编号")
            cmbdjbz.Text = aRd("单据备注")
            cmbjsfs.Text = aRd("结算方式")
            DTPrq.Value = aRd("日期")
            txtgh.Text = OC_DbFiledVal_Ret_StrVal(aRd("工号"))
            cmbjsr.Text = OC_DbFiledVal_Ret_StrVal(aRd("经手人"))
            cmbywy.Text = OC_DbFiledVal_Ret_StrVal(aRd("业务员"))
            txtStoreName.Text = aRd("门店名称")
            Dim cu_bcfk As Decimal
            cu_bcfk = aRd("付款金额")
            txthjfk.Text = cu_bcfk.ToString(LOA_Str_dj_xsd)
            cu_bcfk = aRd("去零金额")
            txthjql.Text = cu_bcfk.ToString(LOA_Str_dj_xsd)

            ' The prepayment labels are hidden because the saved document's prepayment split is
            ' not reloaded.
            lbyfje_use1.Visible = False
            lbyfje_use2.Visible = False

            aRd.Close()

            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select 日期,业务类型,业务单据编号,付款期限,总金额,原欠款金额,本次付款,本次去零,余下欠款 from [付款单明细]")
            SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("' order by [序号]")

            CNmain.RunSql(SqlStr.ToString, aRd)
            ' A local grid helper again, so the form's field helper keeps its Find_sp settings.
            Dim CLass_Dgv As New Class_SQLRD_DT_DGV
            Dim Sumcol_Text = "业务单据编号"
            Dim Sumcol_hjcols() = {"总金额", "原欠款金额", "本次付款", "本次去零", "余下欠款"}
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = aRd
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ywdj_pic.load_ywdj_pic(YwDj_Type.Fkd, Djbh, UC_ywdj_pic_list1)
            ywdj_pic.set_djbh(Txtdjbh.Text, UC_ywdj_pic_list1)
            lbdispic_text()

            Lock_All()
            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not (IsNothing(aRd)) Then aRd.Close()
            Lock_All()
        End Try

    End Function

    ''' <summary>
    ''' Switches the form to view mode by hiding or disabling every editing control. Picture and
    ''' note editing stay available only to users with the payment permission.
    ''' </summary>
    Private Sub Lock_All()
        BtnSave.Visible = False
        btndisp.Visible = False
        chkdisp_all.Visible = False
        DTPrq.Enabled = False
        cmbjsfs.Enabled = False
        cmbdjbz.Enabled = False
        TxtJh_Djbh.Enabled = False
        DGV.ReadOnly = True
        Uc_Gys1.LockAll()
        cmbywy.Enabled = False
        cmbjsr.Enabled = False
        ' Only users with the payment permission can manage pictures and add notes on a saved
        ' document.
        If Not (OC_Check_Ygqx("采购付款", False, "")) Then
            lbdispic.Visible = False
            UC_ywdj_pic_list1.disable()
            btnchgdjbz.Visible = False
        Else
            UC_ywdj_pic_list1.Work_db_flag = True
            btnchgdjbz.Visible = True
        End If
        btnlooktext.Visible = True
        chksave_noje.Visible = False
    End Sub

    Private Sub btnreadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhelp.Click
        Show_Help("采购业务")

    End Sub

    Private Sub btnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind_dj.Click
        Dim frm As New Frmfk_find
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()

    End Sub


    Private Sub me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F5

                '查找付款记录
                If (btnFind_dj.Visible And btnFind_dj.Enabled) Then btnFind_dj_Click(Me, Nothing)

        End Select
    End Sub

    Private Sub lbdispic_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not (UC_ywdj_pic_list1.Visible)
        lbdispic_text()
    End Sub

    Private Sub lbdispic_text()
        If (UC_ywdj_pic_list1.Visible = True) Then
            lbdispic.Text = "点击隐藏单据图片 ▲"
        Else
            lbdispic.Text = "点击添加单据图片 ▼"

        End If
    End Sub

    Private Sub frmfk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without this permission the date stays fixed at the value Clear_val set.
        If Not (OC_Check_Ygqx("录入单据时制单日期允许更改", False, "")) Then DTPrq.Enabled = False

    End Sub

    ''' <summary>
    ''' Appends text to a saved payment's note in the database and on screen. Cancelling the input
    ''' box returns an empty string and changes nothing.
    ''' </summary>
    Private Sub btnchgdjbz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgdjbz.Click
        Dim strbz As String
        strbz = InputBox("添加单据备注文字", "添加单据备注文字", "", -1, -1)
        If (strbz <> "") Then
            Fkd_djbz_add(Txtdjbh.Text, strbz)
            cmbdjbz.Text = cmbdjbz.Text & strbz
        End If
    End Sub


    Private Sub btnlooktext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooktext.Click
        Dim FrmPrompt As New frmprompt_text
        FrmPrompt.Text = "单据备注"
        FrmPrompt.rtbtext.Text = cmbdjbz.Text
        FrmPrompt.ShowDialog()
        Return
    End Sub

    Private Sub chkuse_yfk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkuse_yfk.CheckedChanged
        ' Ignored until the form is shown, so changes during setup do not trigger a recalculation.
        If Me.Visible = False Then Exit Sub
        update_yfje()
    End Sub

    ''' <summary>
    ''' Voids the shown payment after confirmation, then clears and reloads it so the voided look
    ''' from Load_Dj appears. The button is re-enabled on every exit, including when the user
    ''' answers No.
    ''' </summary>
    Private Sub btnzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzf.Click
        Try
            btnzf.Enabled = False
            If (MessageBox.Show("您确认要将此单作废吗？", "作废", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No) Then Exit Sub
            Dim Djbh As String = Txtdjbh.Text
            If (Fkd_zf(Djbh)) Then
                Clear_val()
                Load_Dj(Djbh)
            End If
        Catch ex As Exception
            MessageBox.Show("作废失败" & vbCrLf & ex.Message)
        Finally
            btnzf.Enabled = True
        End Try
    End Sub
End Class
