' Records customer receipts against outstanding sales documents: Find_sp lists a customer's open
' wholesale, other-income and expense documents in DGV, the user enters amounts per row, and
' save_dj writes them back and creates the receipt record. Row edits go through Dr_Js and Dr_ql,
' which pass old and new values to JE_Row_Chg so the running totals in txthjsk and txthjql and the
' grid's last summary row stay in step. update_ysje then splits the total between the prepaid
' balance and newly received money. Cur_khbh ties a save to the customer whose documents were
' listed, and Load_Dj shows a saved receipt, with Lock_All switching the form to viewing only.
' Option Compare Text makes string comparisons here, such as matching 业务类型 values,
' case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.MyDJ

Public Class frmsk
    ''' <summary>
    ''' Form-level grid helper that Find_sp configures; header clicks are routed to it, while
    ''' Find_ydd and Load_Dj build their own local instances.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Replaced with a new table by Find_sp, Find_ydd and Load_Dj each time they fill a grid.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Customer number captured when Find_sp lists documents; Check_Save refuses to save if the
    ''' customer control no longer matches it, and save_dj posts the receipt to this customer.
    ''' </summary>
    Dim Cur_khbh As String = ""
    ''' <summary>
    ''' Set by load_wxxcx_dj; after a successful commit save_dj passes it to Wxxcx.MDL_wxxcx.deldj
    ''' so the imported record is removed.
    ''' </summary>
    Dim wxxcx_in_djbh As String = ""
    ''' <summary>
    ''' Checks permissions before the form is shown: without the view right the form closes, and
    ''' with view but no receipt right the save button is disabled.
    ''' </summary>
    Public Sub New()
        ' 此调用是设计器所必需的。

        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        If OC_Check_Ygqx("销售收款_查看", True, "") = False Then
            Me.Close()
            Exit Sub
        Else
            If OC_Check_Ygqx("销售收款", False, "") = False Then
                BtnSave.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets every field first, then locks the date picker unless the user may change the document
    ''' date.
    ''' </summary>
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Clear_val()
        If OC_Check_Ygqx("录入单据时制单日期允许更改", False, "") = False Then
            DTPrq.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Puts the form back to a blank receipt: new document number, default store and operator,
    ''' empty grid and zeroed amounts.
    ''' </summary>
    Private Sub Clear_val()
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Skd, False, True)
        Fill_JSFS(cmbjsfs, YwDj_Type.Skd, False)
        DTPrq.Value = Now()
        cmbdjbz.Text = ""
        txtjqbh.Text = ""
        txtStoreName.Text = OC_Curr_StoreName
        txtgh.Text = OC_Curr_Gh
        Fill_Ywdjbz(cmbdjbz)
        Uc_kh1.Fill_Val(False, btndisp)
        Fill_Yggh_Only_StoreName(cmbjsr, OC_Curr_StoreName, False)
        ' Copies the handler list into the salesperson combo so both offer the same staff.
        cmb_copy(cmbjsr, cmbywy)
        DGV.DataSource = Nothing
        ' Mode 4 zeroes the running totals; the grid has no data source at this point, so no
        ' summary row is written.
        Call JE_Row_Chg(4, Nothing, 0, 0)
        txtxsqk.Text = 0.ToString(LOA_Str_dj_xsd)
        txtysje.Text = 0.ToString(LOA_Str_dj_xsd)
        txtdqqk.Text = 0.ToString(LOA_Str_dj_xsd)
        txthjsk.Text = 0.ToString(LOA_Str_dj_xsd)
        txthjql.Text = 0.ToString(LOA_Str_dj_xsd)
        txtjyqk.Text = 0.ToString(LOA_Str_dj_xsd)
        ' Mode 5 changes no totals and only runs update_ysje again, now that txtysje and txtdqqk
        ' above are zero, so the prepaid labels and txtjyqk match the cleared values.
        Call JE_Row_Chg(5, Nothing, 0, 0)
        txtYdd_je.Text = ""
        txtYdd_num.Text = ""
        UC_ywdj_pic_list1.cls()
        Call lbdispic_text()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The key built from form and grid names lets the print dialog keep its own per-grid
        ' settings.
        Dim Frmprn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "销售收款", "")
        ' The dialog may dispose itself in its constructor, so it is only shown if it is still
        ' usable.
        If Frmprn Is Nothing OrElse Frmprn.IsDisposed Then
            Exit Sub
        End If
        Frmprn.ShowDialog()
        Frmprn.Dispose()
    End Sub
    ''' <summary>
    ''' Lists every open document for the selected customer and prepares the grid for entry. Header
    ''' amounts come from Class_Kh, the grid rows from a UNION of three queries, and four input and
    ''' result columns are added after the fill.
    ''' </summary>
    Public Sub Find_sp()
        Dim pfckje As Decimal, pfthje As Decimal
        Dim pfzkje As Decimal
        Dim YsPfppje As Decimal, YsPflsje As Decimal
        ' Remembers which customer this list belongs to; Check_Save compares against this value.
        Cur_khbh = Uc_kh1.GetBh
        If Cur_khbh = "" Then
            MsgBox("请先选择客户！")
            Exit Sub
        End If
        Dim flds() As String
        Dim Sumcol As String
        Dim SumColFldArr() As String
        Dim dr As OleDb.OleDbDataReader
        Dim sql As String, Sql_qtsr As String
        Dim Sql_fyzc As String
        ' A new receipt number is fetched each time documents are listed, including the refresh
        ' that follows a save.
        Txtdjbh.Text = GetORSet_New_Djbh(YwDj_Type.Skd, False, True)
        Dim clskh As New Class_Kh
        clskh.Get_kh_Je(Uc_kh1.GetBh, pfckje, pfthje, YsPfppje, pfzkje, YsPflsje)

        ' Sales balance is shipped minus returned minus discount; for example 5000 - 800 - 200
        ' gives 4000.
        txtxsqk.Text = (pfckje - pfthje - pfzkje).ToString(LOA_Str_dj_xsd)
        txtysje.Text = YsPfppje.ToString(LOA_Str_dj_xsd)
        txtdqqk.Text = YsPflsje.ToString(LOA_Str_dj_xsd)
        txthjsk.Text = 0.ToString(LOA_Str_dj_xsd)
        txthjql.Text = 0.ToString(LOA_Str_dj_xsd)
        ' Refreshes the prepaid split and txtjyqk from the header values just set, before any row
        ' amounts exist.
        Call update_ysje()

        Sumcol = "单据编号"
        ReDim SumColFldArr(6)
        SumColFldArr(0) = "合计实洋"
        SumColFldArr(1) = "已收金额"
        SumColFldArr(2) = "去零金额"
        SumColFldArr(3) = "未收金额"
        SumColFldArr(4) = "本次收款"
        SumColFldArr(5) = "本次去零"
        SumColFldArr(6) = "剩余欠款"


        flds = SumColFldArr

        dr = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            sql = ""
            ' An aggregate query with no GROUP BY returns one row even when the customer has no
            ' pending orders, so the unconditional Read below always has a row.
            sql = "select count(单据编号) as djnum,sum(合计实洋) as je"
            sql = sql & " from   [批发待审核单总表] "
            sql = sql & " where [客户编号]='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            If IsNothing(dr) = False Then
                dr.Close()
            End If
            CNmain.RunSql(sql.ToString, dr)
            dr.Read()
            txtYdd_je.Text = OC_DbFiledVal_Ret_DecimalVal(dr("je")).ToString(LOA_Str_dj_xsd)
            txtYdd_num.Text = OC_DbFiledVal_Ret_IntegetVal(dr("djnum")).ToString()

            ' The column list is shared with the other two SELECTs; UNION ALL matches by position,
            ' so all three must keep the same count and order.
            sql = "select 日期, 业务类型,单据编号 ,门店名称 ,收款期限,合计数量,合计码洋,合计实洋,已收款 as 已收金额,去零 as 去零金额,应收款 as 未收金额,单据备注"
            sql = sql & " from   [批发总表] "
            sql = sql & " where [客户编号]='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            ' Unless show-all is ticked, only documents with an outstanding amount are listed.
            If chkdisp_all.Checked = False Then
                sql = sql & " and [应收款]<>0"
            End If
            If TxtPf_Djbh.Text <> "" Then
                sql = sql & " and [单据编号] ='" & Replace(TxtPf_Djbh.Text, "'", "''") & "'"
            End If
            ' Only valid, non-voided wholesale documents appear.
            sql = sql & " and [作废]='" & YwDj_Zt.YXDJ & "'"

            '业务类型+单据编号必唯一
            Sql_qtsr = ""
            ' Other-income rows are multiplied by -1 so they appear in the grid as negative
            ' amounts; save_dj multiplies them by -1 again when writing back. For example, an
            ' outstanding 50 shows as -50.
            Sql_qtsr = "select distinct 日期,'" & YwDj_Type.Qtsr & "' as 业务类型,单据编号 ,门店名称   ,'' as 收款期限,0 as 合计数量, 合计金额*-1 as 合计码洋,合计金额*-1,已收款*-1 as 已收金额,去零*-1 as 去零金额,应收款*-1 as 未收金额,单据备注"
            Sql_qtsr = Sql_qtsr & " from   [其它收入] "
            Sql_qtsr = Sql_qtsr & " where 单位类型='客户' and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            If chkdisp_all.Checked = False Then
                Sql_qtsr = Sql_qtsr & " and [应收款]<>0"
            End If
            If TxtPf_Djbh.Text <> "" Then
                Sql_qtsr = Sql_qtsr & " and [单据编号] ='" & Replace(TxtPf_Djbh.Text, "'", "''") & "'"
            End If

            Sql_fyzc = ""
            ' Expense rows map 已付款 and 应付款 into the same 已收金额 and 未收金额 columns without a sign
            ' change.
            Sql_fyzc = "select distinct 日期,'" & YwDj_Type.Fyzc & "' as 业务类型,单据编号 ,门店名称   ,'' as 收款期限,0 as 合计数量, 合计金额 as 合计码洋,合计金额,已付款 as 已收金额,去零 as 去零金额,应付款 as 未收金额,单据备注"
            Sql_fyzc = Sql_fyzc & " from   [费用支出] "
            Sql_fyzc = Sql_fyzc & " where 单位类型='客户' and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            If chkdisp_all.Checked = False Then
                Sql_fyzc = Sql_fyzc & " and [应付款]<>0"
            End If
            If TxtPf_Djbh.Text <> "" Then
                Sql_fyzc = Sql_fyzc & " and [单据编号] ='" & Replace(TxtPf_Djbh.Text, "'", "''") & "'"
            End If

            sql = "(" & sql & ") " & _
                            "union all " & "(" & Sql_qtsr & ") " & _
                            "union all " & "(" & Sql_fyzc & ")"
            ' The ORDER BY applies to the combined result, sorting every source together by date
            ' and number.
            sql = sql & " order by [日期],[单据编号]"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(sql.ToString, dr)

            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = dr
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol
            CLass_Dgv.T_Sumcol_hjcols = flds
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' Fills Dt from the reader and adds the row number column; the summary row is added
            ' only after the extra columns exist so it can total them too.
            CLass_Dgv.OC_SQLreader_fill_DT()

            Dt.Columns.Add("本次收款", GetType(Decimal))
            Dt.Columns.Add("本次去零", GetType(Decimal))
            Dt.Columns.Add("剩余欠款", GetType(Decimal))
            Dt.Columns.Add("点击结清", GetType(String))
            ' Adds the summary row at the end of the table; code below relies on it always being
            ' the last grid row.
            Call CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.ReadOnly = False
            Dim dgvcol_txt As String
            Dim i As Integer
            ' Only the two amount columns stay editable; everything else is locked per column, and
            ' 单据备注 is unlocked again below by permission.
            For i = 0 To DGV.Columns.Count - 1
                dgvcol_txt = DGV.Columns(i).Name
                Select Case dgvcol_txt
                    Case "本次收款", "本次去零"
                        DGV.Columns(i).ReadOnly = False
                    Case Else
                        DGV.Columns(i).ReadOnly = True
                End Select
            Next
            ' The summary row is locked so its totals can only change through JE_Row_Chg.
            DGV.Rows(DGV.Rows.Count - 1).ReadOnly = True
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("本次收款").Value = 0
                DGV.Rows(i).Cells("本次去零").Value = 0
                ' Each row starts with nothing collected, so the remaining debt equals the
                ' outstanding amount.
                DGV.Rows(i).Cells("剩余欠款").Value = DGV.Rows(i).Cells("未收金额").Value
                ' Every row except the summary row gets the per-row settle text; the summary row
                ' is labelled separately after JE_Row_Chg has run.
                If i <> DGV.Rows.Count - 1 Then
                    DGV.Rows(i).Cells("点击结清").Value = "点击结清"
                End If
            Next
            DGV.Columns("单据备注").ReadOnly = Not OC_Check_Ygqx("批发销售_正式单_修改备注", False, "")
            ' Must run after 单据备注 gets its ReadOnly flag above, since the shading depends on it.
            Call OC_Set_DGV_InputCol_Backcolor()
            ' Writes the zero totals into the summary row and sets its 剩余欠款 from its 未收金额.
            Call JE_Row_Chg(5, Nothing, 0, 0)
            DGV.Rows(DGV.Rows.Count - 1).Cells("点击结清").Value = "点击全部结清"

            ' Moves the remarks column to the far right of the display without changing its
            ' position in the table.
            DGV.Columns("单据备注").DisplayIndex = DGV.ColumnCount - 1
        Catch ex As Exception
            MsgBox("查找收款单出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            If IsNothing(dr) = False Then
                dr.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub BtnLook_Ydd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook_Ydd.Click
        Call Find_ydd()
    End Sub

    ''' <summary>
    ''' Lists the customer's pending orders in a separate dialog. It replaces the form's Dt and
    ''' fills the dialog's grid through a local CLass_Dgv.
    ''' </summary>
    Private Sub Find_ydd()
        ' Only 合计实洋 is totalled in the summary row of this list.
        Dim flds() As String
        Dim Sumcol As String
        Dim SumColFldArr() As String
        Dim dr As OleDb.OleDbDataReader
        If Uc_kh1.GetBh = "" Then
            MsgBox("请先选择客户！")
            Exit Sub
        End If
        Sumcol = "单据编号"
        ReDim SumColFldArr(0)
        SumColFldArr(0) = "合计实洋"

        flds = SumColFldArr
        Dim sql As String
        dr = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Frm As New frmDgv(YwDj_Type.Pf_ydd)
            ' Local instance, so the form-level CLass_Dgv used for header sorting is left
            ' untouched.
            Dim CLass_Dgv As New Class_SQLRD_DT_DGV
            sql = ""
            sql = "select 日期,  业务类型,单据编号,收款期限,合计实洋 "
            sql = sql & " from   [批发待审核单总表] "
            sql = sql & " where [客户编号]='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            sql = sql & " and [作废]='" & YwDj_Zt.YXDJ & "'"
            sql = sql & " order by [日期],[单据编号]"
            CNmain.RunSql(sql.ToString, dr)
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = dr
            CLass_Dgv.T_Dgv = Frm.DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol
            CLass_Dgv.T_Sumcol_hjcols = flds
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The dialog is for viewing only.
            Frm.DGV.ReadOnly = True

            Frm.Text = Uc_kh1.Getmc & "的销售待审核单"
            Frm.LBmain.Text = Frm.Text
            Frm.ShowDialog()
        Catch ex As Exception
            MsgBox("列出预订单失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            If IsNothing(dr) = False Then
                dr.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shades every column the user cannot edit; 单据备注 is shaded only when its ReadOnly flag is set,
    ''' which depends on permission.
    ''' </summary>
    Private Sub OC_Set_DGV_InputCol_Backcolor()
        Dim i As Integer
        For i = 0 To DGV.Columns.Count - 1
            If DGV.Columns(i).Name <> "本次收款" And DGV.Columns(i).Name <> "本次去零" And DGV.Columns(i).Name <> "单据备注" Then
                DGV.Columns(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
            End If

        Next
        If DGV.Columns("单据备注").ReadOnly Then
            DGV.Columns("单据备注").DefaultCellStyle.BackColor = Color.WhiteSmoke
        End If
    End Sub
    ''' <summary>
    ''' Handles the settle column: a click on the last row, the summary row, settles every row in
    ''' the grid, while any other row settles only itself.
    ''' </summary>
    Private Sub DGV_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Once Lock_All or Find_ydd has made the grid read-only, clicks change nothing.
        If DGV.ReadOnly Then Exit Sub
        Dim SelectedRowIndex As Integer = e.RowIndex
        ' Row header clicks have column index -1 and are ignored.
        If e.ColumnIndex < 0 Then Exit Sub
        Dim ColumnName As String = DGV.Columns(e.ColumnIndex).Name.ToString
        Select Case ColumnName
            Case "点击结清"
                Try
                    If e.RowIndex = DGV.Rows.Count - 1 Then
                        Dim dr As DataGridViewRow
                        For Each dr In DGV.Rows
                            ' Rounding is cleared first so Dr_Js reads 本次去零 as zero and 剩余欠款 ends
                            ' at 未收金额 - 未收金额 - 0 = 0.
                            Call Dr_ql(dr, 0)
                            Call Dr_Js(dr, dr.Cells("未收金额").Value)
                        Next
                    Else
                        Call Dr_ql(DGV.Rows(e.RowIndex), 0)
                        Call Dr_Js(DGV.Rows(e.RowIndex), DGV.Rows(e.RowIndex).Cells("未收金额").Value)
                    End If
                Catch ex As Exception
                    MsgBox("点击结清错误:", vbInformation)
                End Try
        End Select
    End Sub
    ''' <summary>
    ''' Sets a row's collected amount and recomputes its remaining debt. The old collected and
    ''' rounding values are read before the overwrite and passed to JE_Row_Chg so it can subtract
    ''' them from the totals. Example: 未收金额 1000, old 本次收款 200, Jsje 1000 gives 剩余欠款 0 and raises
    ''' txthjsk by 800.
    ''' </summary>
    Private Sub Dr_Js(ByVal Dr As DataGridViewRow, ByVal Jsje As Decimal)
        Dim susje As Decimal, quljs As Decimal
        susje = 0 : quljs = 0
        ' Non-numeric or empty cells count as zero.
        If IsNumeric(Dr.Cells("本次收款").Value) Then
            susje = Dr.Cells("本次收款").Value
        End If
        If IsNumeric(Dr.Cells("本次去零").Value) Then
            quljs = Dr.Cells("本次去零").Value
        End If

        Dr.Cells("本次收款").Value = Jsje

        Dr.Cells("剩余欠款").Value = Dr.Cells("未收金额").Value - Jsje - quljs
        JE_Row_Chg(3, Dr, susje, quljs)
    End Sub
    ''' <summary>
    ''' Counterpart of Dr_Js for the rounding amount: the new 本次去零 replaces the old one and 剩余欠款 =
    ''' 未收金额 - 本次收款 - Qlje. Example: 1000 - 990 - 10 = 0.
    ''' </summary>
    Private Sub Dr_ql(ByVal Dr As DataGridViewRow, ByVal Qlje As Decimal)
        Dim susjs As Decimal, quljs As Decimal
        susjs = 0 : quljs = 0
        If IsNumeric(Dr.Cells("本次收款").Value) Then
            susjs = Dr.Cells("本次收款").Value
        End If
        If IsNumeric(Dr.Cells("本次去零").Value) Then
            quljs = Dr.Cells("本次去零").Value
        End If
        Dr.Cells("本次去零").Value = Qlje
        ' Uses the collected amount read before any change, which is still current because only
        ' rounding is being changed here.
        Dr.Cells("剩余欠款").Value = Dr.Cells("未收金额").Value - susjs - Qlje
        JE_Row_Chg(3, Dr, susjs, quljs)
    End Sub
    ''' <summary>
    ''' Applies typed amounts while the cell is being validated, so totals and remaining debt update
    ''' before the edit commits.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly Then Exit Sub
        Dim newvalue As Decimal = 0
        Try
            Dim ColumnName As String = DGV.Columns(e.ColumnIndex).Name.ToString
            Select Case ColumnName
                Case "本次收款"
                    If e.FormattedValue.ToString <> "" Then
                        ' Converting the text to Decimal throws on non-numeric input, which the
                        ' Catch below turns into a cancelled edit; an empty cell counts as 0.
                        newvalue = e.FormattedValue.ToString
                    End If
                    Call Dr_Js(DGV.Rows(e.RowIndex), newvalue)
                Case "本次去零"
                    If e.FormattedValue.ToString <> "" Then
                        newvalue = e.FormattedValue.ToString
                    End If
                    Call Dr_ql(DGV.Rows(e.RowIndex), newvalue)
            End Select
        Catch ex As Exception
            ' Cancelling keeps the cell in edit mode until a number is entered.
            e.Cancel = True
            MsgBox("要求录入数字！", vbInformation)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the running totals in txthjsk and txthjql in step with row changes. Mode 1 adds a
    ''' row's values, 2 subtracts them, 3 swaps old values for new, 4 zeroes the totals and 5 only
    ''' rewrites the summary row. For mode 3, a total of 500 with a row going from 100 to 150 gives
    ''' 500 - 100 + 150 = 550. The summary row and update_ysje are refreshed in every mode.
    ''' </summary>
    Private Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Souskje As Decimal, ByVal Souqlje As Decimal)
        Dim ckje As Decimal, thje As Decimal
        Dim sskje As Decimal, qlje As Decimal
        ckje = 0 : thje = 0 : sskje = 0 : qlje = 0
        ' The totals are parsed from the text boxes, so those boxes are the single store of the
        ' running sums.
        If IsNumeric(txthjsk.Text) Then
            sskje = txthjsk.Text
        End If
        If IsNumeric(txthjql.Text) Then
            qlje = txthjql.Text
        End If
        Select Case Row_Proc
            Case 1 '新增单行时
                If IsNumeric(dr.Cells("本次收款").Value) Then
                    ckje = dr.Cells("本次收款").Value
                End If
                If IsNumeric(dr.Cells("本次去零").Value) Then
                    thje = dr.Cells("本次去零").Value
                End If
                txthjsk.Text = (sskje + ckje).ToString(LOA_Str_dj_xsd)
                ' The rounding total uses OC_format_Num while the collected total uses
                ' LOA_Str_dj_xsd.
                txthjql.Text = (qlje + thje).ToString(OC_format_Num)
            Case 3  '更改行时
                If IsNumeric(dr.Cells("本次收款").Value) Then
                    ckje = dr.Cells("本次收款").Value
                End If
                If IsNumeric(dr.Cells("本次去零").Value) Then
                    thje = dr.Cells("本次去零").Value
                End If
                txthjsk.Text = (sskje - Souskje + ckje).ToString(LOA_Str_dj_xsd)
                txthjql.Text = (qlje - Souqlje + thje).ToString(OC_format_Num)
            Case 2  '删除行时
                If IsNumeric(dr.Cells("本次收款").Value) Then
                    ckje = dr.Cells("本次收款").Value
                End If
                If IsNumeric(dr.Cells("本次去零").Value) Then
                    thje = dr.Cells("本次去零").Value
                End If
                txthjsk.Text = (sskje - ckje).ToString(LOA_Str_dj_xsd)
                txthjql.Text = (qlje - thje).ToString(OC_format_Num)
            Case 4 '新增单据时，显示0
                txthjsk.Text = 0.ToString(LOA_Str_dj_xsd)
                txthjql.Text = 0.ToString(OC_format_Num)
            Case 5 '只是重绘合计行，不改变累加值
        End Select
        ' Assumes the last grid row is the summary row; its 剩余欠款 becomes its 未收金额 minus both
        ' totals.
        If DGV.Rows.Count > 0 Then
            DGV.Rows(DGV.Rows.Count - 1).Cells("本次收款").Value = OC_DbFiledVal_Ret_DecimalVal(txthjsk.Text)
            DGV.Rows(DGV.Rows.Count - 1).Cells("本次去零").Value = OC_DbFiledVal_Ret_DecimalVal(txthjql.Text)
            DGV.Rows(DGV.Rows.Count - 1).Cells("剩余欠款").Value = DGV.Rows(DGV.Rows.Count - 1).Cells("未收金额").Value - DGV.Rows(DGV.Rows.Count - 1).Cells("本次收款").Value - DGV.Rows(DGV.Rows.Count - 1).Cells("本次去零").Value
        End If
        update_ysje()
    End Sub
    ''' <summary>
    ''' Splits the collected total between the customer's prepaid balance and new money, and sets
    ''' txtjyqk, the debt after this receipt. With prepaid 300, collected 500, debt 1000 and
    ''' rounding 10 the labels show 300 taken from prepaid and 200 received, and txtjyqk is 1000 -
    ''' 10 - 200 = 790. With collected 200 the labels show 200 taken and 0 received, txtjyqk is 1000
    ''' - 10 = 990, and 100 prepaid remains.
    ''' </summary>
    Private Sub update_ysje()
        lbysje_use1.Text = "" : lbysje_use2.Text = ""
        Dim ysje As Decimal
        Dim ckje As Decimal
        Dim yqk As Decimal, qlje As Decimal
        ysje = OC_DbFiledVal_Ret_DecimalVal(txtysje.Text)
        ckje = OC_DbFiledVal_Ret_DecimalVal(txthjsk.Text)
        yqk = OC_DbFiledVal_Ret_DecimalVal(txtdqqk.Text)
        qlje = OC_DbFiledVal_Ret_DecimalVal(txthjql.Text)
        ' With prepaid use unticked, the whole collected total counts as new money.
        If chkuse_ysk.Checked = False Then
            ysje = 0
        End If
        If ysje > 0 Then
            If ckje >= ysje Then
                lbysje_use1.Text = "【从预收款扣:" & txtysje.Text
                lbysje_use2.Text = "【实际只收到:" & (ckje - ysje).ToString(LOA_Str_dj_xsd) & "】"
                txtjyqk.Text = (yqk - qlje - (ckje - ysje)).ToString(LOA_Str_dj_xsd)
            Else
                lbysje_use1.Text = "【从预收款扣:" & ckje.ToString(LOA_Str_dj_xsd)
                lbysje_use2.Text = "【实际只收到:" & 0.ToString(LOA_Str_dj_xsd) & "】"
                txtjyqk.Text = (yqk - qlje).ToString(LOA_Str_dj_xsd)
            End If
            ' The remaining prepaid balance is shown as 0.00 when the collected total uses it all
            ' up.
            lbysje_use1.Text = lbysje_use1.Text & "，预收款剩余:" & IIf(ysje - ckje <= 0, "0.00", (ysje - ckje).ToString(LOA_Str_dj_xsd)) & "】"
        Else
            txtjyqk.Text = (yqk - ckje - qlje).ToString(LOA_Str_dj_xsd)
        End If
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick

        ' Sorts through the form-level helper, the one Find_sp configured.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim Frm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' Opens the grid menu at the mouse position.
        Frm.Left = MousePosition.X
        Frm.Top = MousePosition.Y
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlook.Click
        Dim djbh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' The last row is the summary row and has no document behind it.
        If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' A saved receipt loaded by Load_Dj names its document column 业务单据编号, while the Find_sp
        ' list uses 单据编号.
        If Check_DGV_ColName_Exist_Flag(DGV, "业务单据编号") Then
            djbh = DGV.CurrentRow.Cells("业务单据编号").Value.ToString
        Else
            djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        End If

        Dim ywlx As String
        ywlx = DGV.CurrentRow.Cells("业务类型").Value.ToString
        Look_YWDJ(ywlx, djbh, False, False)
    End Sub


    ''' <summary>
    ''' Preloads a receipt from the pending-import tables: the header sets customer, date,
    ''' settlement method and remark, Find_sp lists the documents, and each detail line then fills
    ''' the matching grid row. Returns False when no import with that number exists or loading
    ''' fails.
    ''' </summary>
    Public Function load_wxxcx_dj(ByVal djbh As String) As Boolean
        Dim dr As OleDb.OleDbDataReader = Nothing
        ' Saved first, so a later save_dj removes the import record even if the rest of the load
        ' fails.
        wxxcx_in_djbh = djbh
        Try
            CNmain.RunSql("select 传入时间,业务类型,单位编号,单据编号,合计数量,合计码洋,合计金额 as 合计实洋,备注,仓库,传入帐号 " & _
                          " from 单据待处理导入汇总 where  业务类型='收款单' and 单据编号='" & Replace(djbh, "'", "''") & "'", dr)
            If dr.HasRows = False Then
                Return False
            End If
            dr.Read()
            Uc_kh1.SetBh(dr("单位编号").ToString)
            If IsDate(dr("传入时间")) Then
                DTPrq.Value = dr("传入时间")
            End If
            ' The import's 仓库 field supplies the settlement method and 备注 the remark.
            cmbjsfs.Text = dr("仓库").ToString
            cmbdjbz.Text = dr("备注").ToString
            Call Find_sp()
            ' The header reader is closed before the same variable receives the detail reader.
            If IsNothing(dr) = False Then
                dr.Close()
            End If
            CNmain.RunSql("select 条形码,备注,数量,数量2 " & _
                          " from 单据待处理导入明细 where  业务类型='收款单' and 单据编号='" & Replace(djbh, "'", "''") & "'", dr)
            Dim txm As String, bz As String
            Dim i_dec As Decimal, i2_dec As Decimal
            Do While dr.Read()
                ' Each detail line identifies a listed document: 条形码 holds its number and 备注 its
                ' 业务类型.
                txm = dr("条形码") : bz = dr("备注")
                i_dec = OC_DbFiledVal_Ret_DecimalVal(dr("数量"))
                i2_dec = OC_DbFiledVal_Ret_DecimalVal(dr("数量2"))
                For Each r As DataGridViewRow In DGV.Rows
                    ' Rows with no 业务类型, such as the summary row, are skipped.
                    If IsNothing(r.Cells("业务类型").Value) Or IsDBNull(r.Cells("业务类型").Value) Then

                    ElseIf r.Cells("业务类型").Value = bz And r.Cells("单据编号").Value = txm Then
                        ' 数量 becomes the collected amount and 数量2 the rounding; zero values leave
                        ' the row untouched.
                        If i_dec <> 0 Then
                            Call Dr_Js(r, i_dec)
                        End If
                        If i2_dec <> 0 Then
                            Call Dr_ql(r, i2_dec)
                        End If
                    End If
                Next
            Loop
            Return True
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("读取单据失败" & vbCrLf & ex.Message)
            Return False
        Finally
            If IsNothing(dr) = False Then
                dr.Close()
            End If
        End Try
    End Function

    Private Sub btndisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndisp.Click
        Call Find_sp()
    End Sub

    ''' <summary>
    ''' Checks that a customer is chosen and still matches the one whose documents were listed, that
    ''' a settlement method is set, and that the grid holds more than the summary row.
    ''' </summary>
    Private Function Check_Save() As Boolean
        If Uc_kh1.Check_kh_Exist = False Then
            MsgBox("您还没有选择客户，不能保存！")
            Uc_kh1.Focus()
            Return False
        End If
        If Uc_kh1.GetBh <> Cur_khbh Then
            System.Windows.Forms.MessageBox.Show("您当前选择的客户与表格中的单据不相符，请重新列出单据 或是 选择单据的客户！")
            Uc_kh1.Focus()
            Return False
        End If
        If cmbjsfs.Text = "" Then
            MsgBox("您还没有选择结算方式，不能保存！")
            cmbjsfs.Focus()
            Return False
        End If
        ' A grid with one row holds only the summary row, so there is nothing to settle.
        If DGV.DataSource Is Nothing Or DGV.Rows.Count <= 1 Then
            System.Windows.Forms.MessageBox.Show("您还没有列出单据，不能保存！")
            btndisp.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' The button is disabled during the save so a second click cannot start another save; the
    ''' Finally turns it back on.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If BtnSave.Enabled = False Then
                Exit Sub
            End If
            BtnSave.Enabled = False
            Call save_dj()
        Catch ex As Exception
        Finally
            BtnSave.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Validates, asks for confirmation, takes online payment if needed, then in one transaction
    ''' updates each settled document, adds the receipt, adjusts the customer's balances and saves
    ''' attached pictures. Every early exit inside the Try reaches the Rollback after End Try, so
    ''' only a full run commits.
    ''' </summary>
    Private Function save_dj() As Boolean
        If Check_Save() = False Then
            Return False
        End If
        ' Both checks run before the confirmation prompt, so a refused save never asks the user.
        If END_QCJZ(False) = False Then
            Return False
        End If
        If Check_JZ_Date(DTPrq.Value) = False Then
            Return False
        End If
        If MessageBox.Show("您确认保存吗？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False
        End If
        Dim SkZje As Decimal
        Dim ysjehj As Decimal
        ' New money is the collected total minus prepaid; for example 500 - 300 = 200, and without
        ' prepaid use it is the full 500.
        SkZje = CDec(txthjsk.Text) - CDec(txtysje.Text)
        If chkuse_ysk.Checked = False Then
            SkZje = txthjsk.Text
        End If
        If SkZje <> 0 Then
            Select Case cmbjsfs.Text
                ' For WeChat and Alipay the amount must be positive and Pay must return a method
                ' name; an empty result abandons the save.
                Case "微信", "支付宝" '如果是微信和支付宝支付，则只可以是正数
                    If SkZje <= 0 Then
                        MessageBox.Show("微信 \ 支付宝的结算不可以使用负金额!" & vbCrLf & vbCrLf & _
                                        "本次实际收款金额小于等于0")
                        Return False
                    End If
                    Dim jsfs As String
                    ' This runs before BeginTransaction below, so the payment is not part of that
                    ' transaction's rollback.
                    jsfs = Pay(SkZje.ToString("0.00"), "")
                    If jsfs = "" Then
                        Return False
                    End If
                    cmbjsfs.Text = jsfs
            End Select

        End If

        Me.Cursor = Cursors.WaitCursor
        CNmain.BeginTransaction()
        Try
            Dim ysjehjuse As Decimal
            Dim qljehj As Decimal
            ysjehjuse = txtysje.Text
            ysjehj = txthjsk.Text
            qljehj = txthjql.Text
            If chkuse_ysk.Checked = False Then
                ysjehjuse = 0
            End If
            Dim Master As New _DJStruct_Skd_ZB
            Master.djbh = ""
            Master.DjType = YwDj_Type.Skd
            Master.DjType_djbh = ""


            Master.DwType = YwDj_DwType.Kh
            Master.DwType_Dwbh = Cur_khbh

            ' Splits the collected total between new money and prepaid. With prepaid 300 and total
            ' 500: Skje 200, Dec_YSkje 300. With prepaid 600: Skje 0, Dec_YSkje 500. With no
            ' prepaid: Skje 500.
            If ysjehjuse <= 0 Then
                Master.Skje = ysjehj
                Master.Dec_YSkje = 0
            ElseIf ysjehjuse >= ysjehj Then
                Master.Skje = 0
                Master.Dec_YSkje = ysjehj
            Else
                Master.Skje = ysjehj - ysjehjuse
                Master.Dec_YSkje = ysjehjuse
            End If
            Master.StoreName = OC_Curr_StoreName
            Master.Gh = OC_Curr_Gh
            Master.Jsr = cmbjsr.Text
            Master.Ywy = cmbywy.Text

            Master.Jsfs = cmbjsfs.Text
            Master.Qlje = qljehj
            Master.DjJe = 0
            Master.Rq = DTPrq.Value
            Master.Jqbh = OC_Curr_jqbh
            Master.ZF_state = YwDj_Zt.YXDJ
            Master.cz_bz = ""
            ' The remark records how much came from prepaid, using the same three cases as the
            ' split above.
            If ysjehjuse <= 0 Then
                Master.Bz = cmbdjbz.Text
            ElseIf ysjehjuse >= ysjehj Then
                Master.Bz = "从预收款中扣除:" & txthjsk.Text & ",  " & cmbdjbz.Text
            Else
                Master.Bz = "从预收款中扣除:" & txtysje.Text & ",实际只收取:" & (ysjehj - ysjehjuse).ToString(LOA_Str_dj_xsd) & "  " & cmbdjbz.Text
            End If

            Dim DJmx() As _DJStruct_Skd_mx = Nothing
            Dim i As Integer = -1
            Dim dr As Windows.Forms.DataGridViewRow

            Dim R As Integer
            ' Stops one short of the end to leave out the summary row.
            For R = 0 To DGV.Rows.Count - 2
                dr = DGV.Rows(R)
                ' Unless saving zero rows is ticked, rows with neither collection nor rounding are
                ' skipped and get no detail entry.
                If chksave_noje.Checked = False Then
                    If OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次收款").Value) = 0 And OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次去零").Value) = 0 Then
                        Continue For
                    End If
                End If
                i = i + 1
                ReDim Preserve DJmx(i)
                DJmx(i).Bcskje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次收款").Value)
                DJmx(i).BcQlje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("本次去零").Value)
                DJmx(i).djbh = ""
                DJmx(i).Skqx = dr.Cells("收款期限").Value
                DJmx(i).Ywlx = dr.Cells("业务类型").Value.ToString
                DJmx(i).Ywlx_djbh = dr.Cells("单据编号").Value.ToString
                DJmx(i).New_Qkje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("剩余欠款").Value)
                DJmx(i).Rq = dr.Cells("日期").Value
                DJmx(i).Sou_Qkje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("未收金额").Value)
                ' Xh is the grid row index, so skipped rows leave gaps in the sequence.
                DJmx(i).Xh = R
                DJmx(i).Zje = OC_DbFiledVal_Ret_DecimalVal(dr.Cells("合计实洋").Value)
                SqlStr = New Text.StringBuilder
                Select Case DJmx(i).Ywlx
                    Case YwDj_Type.Qtsr
                        ' Negates again the values Find_sp negated, so a displayed collection of
                        ' -50 adds 50 to 已收款 and 应收款 becomes the positive remaining debt.
                        SqlStr.Append("update [其它收入] set [已收款]=[已收款] + " & DJmx(i).Bcskje * -1 & _
                                    " ,[去零]=[去零] + " & DJmx(i).BcQlje * -1 & _
                                    " ,[应收款]=" & DJmx(i).New_Qkje * -1 & _
                                    ",单据备注='" & Replace(dr.Cells("单据备注").Value.ToString, "'", "''") & _
                                    "',结算方式='" & Replace(cmbjsfs.Text, "'", "''") & _
                                    "' where [单据编号]='" & Replace(DJmx(i).Ywlx_djbh, "'", "''") & _
                                    "'")
                    Case YwDj_Type.Fyzc
                        SqlStr.Append("update [费用支出] set [已付款]=[已付款] + " & DJmx(i).Bcskje & _
                                    " ,[去零]=[去零] + " & DJmx(i).BcQlje & _
                                    " ,[应付款]=" & DJmx(i).New_Qkje & _
                                    ",单据备注='" & Replace(dr.Cells("单据备注").Value.ToString, "'", "''") & _
                                    "',结算方式='" & Replace(cmbjsfs.Text, "'", "''") & _
                                    "' where [单据编号]='" & Replace(DJmx(i).Ywlx_djbh, "'", "''") & _
                                    "'")
                    Case Else
                        SqlStr.Append("update [批发总表] set [已收款]=[已收款] + " & DJmx(i).Bcskje & _
                                        " ,[去零]=[去零] + " & DJmx(i).BcQlje & _
                                    " ,[应收款]=" & DJmx(i).New_Qkje & _
                                    ",单据备注='" & Replace(dr.Cells("单据备注").Value.ToString, "'", "''") & _
                                        "',结算方式='" & Replace(cmbjsfs.Text, "'", "''") & _
                                        "' where [单据编号]='" & Replace(DJmx(i).Ywlx_djbh, "'", "''") & _
                                        "'")
                End Select

                ' Each document is updated as soon as its row is read, inside the open
                ' transaction.
                CNmain.RunSql(SqlStr.ToString)
            Next
            ' No row was settled, so the save is abandoned and the rollback after End Try runs.
            If i = -1 Then
                MessageBox.Show("你还没有对表格中的单据进行结算!")
                Exit Try
            End If
            Dim djbh As String = ""
            ' An empty number from Skd_Add means the receipt was not added, and the transaction is
            ' rolled back.
            djbh = Skd_Add(Master, DJmx)
            If djbh = "" Then
                Exit Try
            End If
            Txtdjbh.Text = djbh
            Dim ClsKh As New Class_Kh
            If ysjehjuse > 0 Then
                ' The prepaid change passed is the amount actually used, negated and capped at the
                ' collected total: prepaid 300 with total 500 passes -300, prepaid 600 passes
                ' -500.
                If ClsKh.Kh_Je_Chg(Cur_khbh, 0, ysjehj, IIf(ysjehjuse >= ysjehj, ysjehj * -1, ysjehjuse * -1), qljehj) = False Then
                    Exit Try
                End If
            Else
                If ClsKh.Kh_Je_Chg(Cur_khbh, 0, ysjehj, 0, qljehj) = False Then
                    Exit Try
                End If
            End If
            If ywdj_pic.ywdj_pic.ywdj_save(YwDj_Type.Skd, Txtdjbh.Text, UC_ywdj_pic_list1) = False Then
                Exit Try
            End If
            ' The import record is deleted only after the commit succeeds.
            CNmain.Commit()
            If wxxcx_in_djbh <> "" Then
                Wxxcx.MDL_wxxcx.deldj(wxxcx_in_djbh)
            End If
            MsgBox("单据保存操作成功！")
            ' Re-lists the documents so the grid shows the reduced balances and a fresh receipt
            ' number.
            Call btndisp_Click(btndisp, Nothing)
            UC_ywdj_pic_list1.cls()
            lbdispic_text()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("单据保存操作失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try
        ' Reached only through an Exit Try above, after the Finally has run; it undoes the partial
        ' updates.
        CNmain.Rollback()
        Me.Cursor = Cursors.Default
        Return False

    End Function
    ''' <summary>
    ''' Shows a saved receipt: header fields from 收款单, detail rows from 收款单明细 in 序号 order, attached
    ''' pictures, then locks the form for viewing. Returns False when the number does not exist or
    ''' reading fails.
    ''' </summary>
    Public Function Load_Dj(ByVal Djbh As String) As Boolean
        SqlStr = New Text.StringBuilder
        SqlStr.Append("select * from [收款单]")
        SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("'")
        Me.Cursor = Cursors.WaitCursor
        Dim ReInput As New _Ret_Input_Val
        Dim Clskh As New Class_Kh
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, dr)
            If dr.HasRows = False Then
                If IsNothing(dr) = False Then
                    dr.Close()
                End If
                Me.Cursor = Cursors.Default
                MsgBox("单据编号不存在，读取单据失败！")
                Return False
            End If
            dr.Read()
            Dim djzt As String
            djzt = OC_DbFiledVal_Ret_StrVal(dr("作废"))
            ' A voided receipt shows the red panel and its operation note, and its void button is
            ' hidden.
            If djzt = YwDj_Zt.ZFDJ Then
                Panmain.BackColor = Color.Red
                lbzf.Visible = True
                lbzf_bz.Visible = True
                lbzf_bz.Text = OC_DbFiledVal_Ret_StrVal(dr("操作说明"))

                btnzf.Visible = False
            Else
                btnzf.Visible = True
            End If

            Uc_kh1.SetBh(dr("单位类型_单位编号"))
            Txtdjbh.Text = dr("单据编号")
            cmbdjbz.Text = dr("单据备注")
            cmbjsfs.Text = dr("结算方式")
            DTPrq.Value = dr("日期")
            txtgh.Text = OC_DbFiledVal_Ret_StrVal(dr("工号"))
            cmbjsr.Text = OC_DbFiledVal_Ret_StrVal(dr("经手人"))
            cmbywy.Text = OC_DbFiledVal_Ret_StrVal(dr("业务员"))
            txtStoreName.Text = dr("门店名称")
            txtjqbh.Text = dr("机器编号")
            Dim i3 As Decimal
            i3 = dr("收款金额")
            txthjsk.Text = i3.ToString(LOA_Str_dj_xsd)
            i3 = dr("去零金额")
            txthjql.Text = i3.ToString(LOA_Str_dj_xsd)
            ' The prepaid labels describe an unsaved split and are hidden when viewing.
            lbysje_use1.Visible = False
            lbysje_use2.Visible = False

            dr.Close()

            SqlStr = New Text.StringBuilder
            SqlStr.Append("select 日期,业务类型,业务单据编号 " & _
                          " ,收款期限,总金额,原欠款金额,本次收款,本次去零,余下欠款" & _
                          " from [收款单明细]")
            SqlStr.Append(" where [单据编号]='").Append(Replace(Djbh, "'", "''")).Append("' order by [序号]")
            CNmain.RunSql(SqlStr.ToString, dr)
            Dim CLass_Dgv As New Class_SQLRD_DT_DGV
            Dim flds() As String
            Dim Sumcol As String
            Dim SumColFldArr(4) As String
            Sumcol = "业务单据编号"

            SumColFldArr(0) = "总金额"
            SumColFldArr(1) = "原欠款金额"
            SumColFldArr(2) = "本次收款"
            SumColFldArr(3) = "本次去零"
            SumColFldArr(4) = "余下欠款"

            flds = SumColFldArr
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = dr
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol
            CLass_Dgv.T_Sumcol_hjcols = flds
            CLass_Dgv.T_Add_NO = True
            ' Row headers are hidden here, unlike the editable list in Find_sp.
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ywdj_pic.ywdj_pic.load_ywdj_pic(YwDj_Type.Skd, Djbh, UC_ywdj_pic_list1)
            ywdj_pic.ywdj_pic.set_djbh(Txtdjbh.Text, UC_ywdj_pic_list1)
            Call lbdispic_text()
            Call Lock_All()
            Return True
        Catch ex As Exception
            MsgBox("读取单据失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(dr) = False Then
                dr.Close()
            End If
            ' Lock_All also runs in the Finally, so the form ends in viewing mode even when
            ' loading fails; Lock_All itself holds no state, so running it twice changes nothing.
            Call Lock_All()
        End Try
    End Function
    ''' <summary>
    ''' Switches the form to viewing mode: save, listing and entry controls are hidden or disabled
    ''' and the grid is read-only. Picture editing and appending a remark stay available only to
    ''' users with the receipt right.
    ''' </summary>
    Private Sub Lock_All()
        BtnSave.Visible = False
        btndisp.Visible = False
        chkdisp_all.Visible = False
        DTPrq.Enabled = False
        cmbjsfs.Enabled = False
        cmbdjbz.Enabled = False
        TxtPf_Djbh.Enabled = False
        DGV.ReadOnly = True
        Uc_kh1.LockAll()
        cmbjsr.Enabled = False
        cmbywy.Enabled = False
        If OC_Check_Ygqx("销售收款", False, "") = False Then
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
        Call Show_Help("批发销售")
    End Sub


    Private Sub btnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind_dj.Click
        Dim Frm As New frmsk_find
        If Frm Is Nothing OrElse Frm.IsDisposed Then
            Exit Sub
        End If
        Frm.Show()
    End Sub

    ''' <summary>
    ''' F5 opens the search window only when its button is visible and enabled, keeping the shortcut
    ''' in step with the button.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                If btnFind_dj.Visible = True And btnFind_dj.Enabled = True Then
                    btnFind_dj_Click(Me, Nothing)
                End If

        End Select
    End Sub

    Private Sub lbdispic_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not UC_ywdj_pic_list1.Visible
        lbdispic_text()
    End Sub
    ''' <summary>
    ''' The link text follows the picture panel's visibility, so it is called after every toggle or
    ''' reset.
    ''' </summary>
    Private Sub lbdispic_text()
        If UC_ywdj_pic_list1.Visible Then
            lbdispic.Text = "点击隐藏单据图片 ▲"
        Else
            lbdispic.Text = "点击添加单据图片 ▼"

        End If
    End Sub
    ''' <summary>
    ''' Appends text to the saved receipt's remark in the database and shows it added to the remark
    ''' on screen; an empty entry or Cancel does nothing.
    ''' </summary>
    Private Sub btnchgdjbz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgdjbz.Click
        Dim InputBoxTextStr = InputBox("添加单据备注文字", "添加单据备注文字", "", -1, -1)
        If InputBoxTextStr = "" Then
            Exit Sub
        End If
        Skd_djbz_add(Txtdjbh.Text, InputBoxTextStr)
        cmbdjbz.Text = cmbdjbz.Text & InputBoxTextStr
    End Sub

    Private Sub btnlooktext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooktext.Click
        Dim frm As New frmprompt_text
        frm.Text = "单据备注"
        frm.rtbtext.Text = cmbdjbz.Text
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The Visible check skips updates while the form is still being built or loaded, before the
    ''' amount boxes hold values.
    ''' </summary>
    Private Sub chkuse_ysk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkuse_ysk.CheckedChanged
        If Me.Visible = True Then update_ysje()
    End Sub

    ''' <summary>
    ''' Voids the displayed receipt after confirmation, then clears and reloads it so the voided
    ''' display appears; the Finally turns the button back on on every path.
    ''' </summary>
    Private Sub btnzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzf.Click
        Try
            Dim djbh As String
            btnzf.Enabled = False
            If System.Windows.Forms.MessageBox.Show("您确认要将此单作废吗？", "作废", System.Windows.Forms.MessageBoxButtons.YesNo) = DialogResult.No Then
                Exit Sub
            End If
            djbh = Txtdjbh.Text
            If Skd_zf(djbh) Then
                Call Clear_val()
                Call Load_Dj(djbh)
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("作废失败" & vbCrLf & ex.Message)
        Finally
            btnzf.Enabled = True
        End Try
    End Sub
End Class
