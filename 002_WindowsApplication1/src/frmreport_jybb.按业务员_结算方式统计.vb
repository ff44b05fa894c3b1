' Builds two summary reports for this form into the shared table field dt, binds it to DGV and
' formats the grid columns. TJ_ywy lists each salesperson with retail and wholesale sales and
' returns, then one sub-row per payment method. TJ_jsfs lists each store with one amount column
' per configured payment method. Both filter by the DTPrq1 to DTPrq2 date range and by the store
' chosen in cmbStoreName. They close their readers in Finally. Option Compare Text makes the
' string comparisons below case-insensitive, including the salesperson de-duplication and the
' Select Case matches on document types.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gathers every salesperson code found in either the cash ledger or the wholesale table, then
    ''' adds one summary row per salesperson followed by that salesperson's payment-method rows, and
    ''' finally a grand-total row.
    ''' </summary>
    Private Sub TJ_ywy()
        Dim sqlstr As String = ""
        Dim dr1 As OleDbDataReader = Nothing
        Dim dr2 As OleDbDataReader = Nothing
        Dim dr3 As OleDbDataReader = Nothing
        Dim xs_lsje As Decimal = 0
        Dim xs_thje As Decimal = 0
        Dim xs_pfxm As Decimal = 0
        Dim xs_pfxm_th As Decimal = 0
        Dim hjje As Decimal = 0
        ' Grows one slot at a time; row_id is always the index of its last filled slot, and -1
        ' while it is still Nothing.
        Dim arrywy() As String = Nothing
        Dim row_id As Integer = -1
        Dim nrow As DataRow
        Try

            ' Replaces the form-level table, so the grid never shows rows from an earlier run.
            dt = New DataTable
            dt.Columns.Add("工号", GetType(String))
            dt.Columns.Add("姓名", GetType(String))
            dt.Columns.Add("零售", GetType(Decimal))
            ' The two return columns differ only by trailing spaces ("退货 " for retail, "退货  " for
            ' wholesale) so both can share one caption, and every later lookup must keep those
            ' exact spaces.
            dt.Columns.Add("退货 ", GetType(Decimal))
            dt.Columns.Add("零售小计", GetType(Decimal))
            dt.Columns.Add("批发", GetType(Decimal))
            dt.Columns.Add("退货  ", GetType(Decimal))
            dt.Columns.Add("批发小计", GetType(Decimal))
            dt.Columns.Add("合计", GetType(Decimal))


            ' The store condition is added unless the combo is blank or reads "所有门店", and the same
            ' rule is repeated in every query below.
            sqlstr = "select distinct 业务员  from [出入金记录]  "
            sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            If Not IsNothing(dr1) Then dr1.Close()
            ' RunSql hands back an open reader through its second argument; the earlier reader is
            ' closed first so the variable can be reused.
            CNmain.RunSql(sqlstr, dr1)
            Do While dr1.Read
                Dim flag_finded As Boolean = False
                ' On the first record row_id is -1, so this loop runs zero times and the
                ' still-Nothing array is never indexed.
                For i As Integer = 0 To row_id
                    If dr1("业务员") = arrywy(i) Then flag_finded = True
                Next
                If flag_finded = False Then
                    row_id = row_id + 1
                    ReDim Preserve arrywy(row_id)
                    arrywy(row_id) = dr1("业务员")
                End If
            Loop

            ' A second pass over the wholesale table appends codes not already collected, so a
            ' salesperson with only wholesale activity still gets a row.
            sqlstr = "select distinct 业务员  from [批发总表]  "
            sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            If Not IsNothing(dr1) Then dr1.Close()
            CNmain.RunSql(sqlstr, dr1)
            Do While dr1.Read
                Dim flag_finded As Boolean = False
                For i As Integer = 0 To row_id
                    If dr1("业务员") = arrywy(i) Then flag_finded = True
                Next
                If flag_finded = False Then
                    row_id = row_id + 1
                    ReDim Preserve arrywy(row_id)
                    arrywy(row_id) = dr1("业务员")
                End If
            Loop


            ' For each collected code, retail totals come from the cash ledger grouped by document
            ' type, restricted to the retail sale type (Lsd) and the retail return type (Lsthd).
            For i As Integer = 0 To row_id
                sqlstr = "select 单据类型,sum([金额]) as [hj]  from [出入金记录] "
                sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                sqlstr = sqlstr & " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                sqlstr = sqlstr & " and [业务员]='" & Replace(arrywy(i), "'", "''") & "'"
                If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                    sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                End If
                sqlstr = sqlstr & " group by [单据类型]"
                If Not IsNothing(dr2) Then dr2.Close()
                CNmain.RunSql(sqlstr, dr2)
                ' Both are reset here because a type with no records yields no group, and the old
                ' value would otherwise carry over from the previous salesperson.
                xs_lsje = 0
                xs_thje = 0
                Do While dr2.Read
                    Select Case dr2("单据类型")
                        Case YwDj_Type.Lsd
                            xs_lsje = dr2("hj")
                        Case YwDj_Type.Lsthd
                            ' Return sums are negated before use. For example, a grouped sum of
                            ' -200 for Lsthd gives xs_thje = 200, which the subtotal then
                            ' subtracts.
                            xs_thje = dr2("hj") * -1
                    End Select
                Loop

                ' Wholesale amounts are queried only when this check returns True, and the two
                ' wholesale figures are zeroed only inside this branch.
                If OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_Check_look_kh_qx() = True Then
                    sqlstr = "select 退货,sum([合计实洋]) as [hj]  from [批发总表] "
                    sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    sqlstr = sqlstr & " and [业务员]='" & Replace(arrywy(i), "'", "''") & "'"
                    ' Only rows whose 作废 field equals YwDj_Zt.YXDJ are summed, and the 退货 field
                    ' splits them into the sale group "销售" and the return group "退货".
                    sqlstr = sqlstr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
                    If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                        sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                    End If
                    sqlstr = sqlstr & " group by [退货]"
                    If Not IsNothing(dr2) Then dr2.Close()
                    CNmain.RunSql(sqlstr, dr2)
                    xs_pfxm = 0
                    xs_pfxm_th = 0
                    Do While dr2.Read
                        Select Case dr2("退货")
                            Case "销售"
                                xs_pfxm = dr2("hj")
                            Case "退货"
                                xs_pfxm_th = dr2("hj") * -1
                        End Select
                    Loop
                End If

                ' When all four figures are zero, Tj_ywy_Add_Emp_Row is called with this code
                ' before the salesperson's own row is added.
                If xs_lsje = 0 And xs_thje = 0 And xs_pfxm = 0 And xs_pfxm_th = 0 Then Tj_ywy_Add_Emp_Row(dt, arrywy(i))
                nrow = dt.NewRow
                nrow("工号") = arrywy(i)
                nrow("姓名") = MyYgxx.Mdl_相关函数_员工.OC_Get_Ygname_From_Gh(arrywy(i))
                nrow("零售") = xs_lsje
                nrow("退货 ") = xs_thje
                ' Each subtotal is sales minus negated returns. For example, retail 1000, returns
                ' 200, wholesale 500 and no wholesale returns give 零售小计 800, 批发小计 500 and 合计 1300,
                ' and 1300 is added to hjje.
                nrow("零售小计") = xs_lsje - xs_thje
                nrow("批发") = xs_pfxm
                nrow("退货  ") = xs_pfxm_th
                nrow("批发小计") = xs_pfxm - xs_pfxm_th
                nrow("合计") = xs_lsje - xs_thje + xs_pfxm - xs_pfxm_th
                hjje = hjje + (xs_lsje - xs_thje + xs_pfxm - xs_pfxm_th)
                dt.Rows.Add(nrow)


                ' Lists the distinct payment methods used in this salesperson's retail sales and
                ' returns, sorted, so that each can get its own breakdown row.
                sqlstr = "select distinct 结算方式 from [出入金记录] "
                sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                sqlstr = sqlstr & " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                sqlstr = sqlstr & " and [业务员]='" & Replace(arrywy(i), "'", "''") & "'"
                If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                    sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                End If
                sqlstr = sqlstr & " order by [结算方式]"
                ' dr3 holds the payment-method list while dr2 is closed and reopened for each
                ' method's sums, so the outer list stays open through the inner queries.
                If Not IsNothing(dr3) Then dr3.Close()
                CNmain.RunSql(sqlstr, dr3)
                Do While dr3.Read

                    ' Reset for every method, because a method may have sales but no returns, or
                    ' the reverse.
                    xs_lsje = 0
                    xs_thje = 0
                    sqlstr = "select  单据类型 ,sum([金额]) as [hj] from [出入金记录] "
                    sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    sqlstr = sqlstr & " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                    sqlstr = sqlstr & " and [业务员]='" & Replace(arrywy(i), "'", "''") & "'"
                    ' Uses the same date, type, salesperson and store conditions as the
                    ' salesperson row, narrowed to this one payment method.
                    sqlstr = sqlstr & " and [结算方式]='" & Replace(dr3("结算方式").ToString, "'", "''") & "'"
                    If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                        sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                    End If
                    sqlstr = sqlstr & " group by 单据类型"
                    If Not IsNothing(dr2) Then dr2.Close()
                    CNmain.RunSql(sqlstr, dr2)
                    Do While dr2.Read
                        Select Case dr2("单据类型")
                            Case YwDj_Type.Lsd
                                xs_lsje = dr2("hj")
                            Case YwDj_Type.Lsthd
                                xs_thje = dr2("hj") * -1
                        End Select
                    Loop

                    ' Breakdown rows fill only the retail and return cells, with the method name
                    ' in brackets as the name; the subtotal and wholesale cells stay DBNull, so
                    ' they do not feed hjje.
                    nrow = dt.NewRow
                    nrow("工号") = ""
                    nrow("姓名") = "【" & dr3("结算方式") & "】"
                    nrow("零售") = xs_lsje
                    nrow("退货 ") = xs_thje
                    dt.Rows.Add(nrow)

                Loop
                ' Called with an empty code after each salesperson's breakdown rows.
                Tj_ywy_Add_Emp_Row(dt, "")
            Next

            ' The grand-total row carries only 合计, which is the running sum of every salesperson's
            ' 合计.
            nrow = dt.NewRow
            nrow("工号") = ""
            nrow("姓名") = "总计"
            nrow("合计") = hjje
            dt.Rows.Add(nrow)

            Me.DGV.DataSource = Nothing
            Me.DGV.DataSource = dt

            ' These column names must match the ones added above character for character,
            ' including the trailing spaces on the two return columns.
            Me.DGV.Columns("工号").Width = 100
            Me.DGV.Columns("工号").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.DGV.Columns("姓名").Width = 100
            Me.DGV.Columns("姓名").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.DGV.Columns("零售").Width = 100
            Me.DGV.Columns("零售").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("零售").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.DGV.Columns("退货 ").Width = 100
            Me.DGV.Columns("退货 ").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("退货 ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.DGV.Columns("零售小计").Width = 100
            Me.DGV.Columns("零售小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("零售小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.DGV.Columns("批发").Width = 100
            Me.DGV.Columns("批发").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("批发").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.DGV.Columns("退货  ").Width = 100
            Me.DGV.Columns("退货  ").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("退货  ").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.DGV.Columns("批发小计").Width = 100
            Me.DGV.Columns("批发小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("批发小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.DGV.Columns("合计").Width = 100
            Me.DGV.Columns("合计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("合计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
            ' Exit Sub still runs the Finally block, so every reader opened so far is closed on
            ' failure too.
            MessageBox.Show("统计失败！" & vbNewLine & ex.Message)
            Exit Sub
        Finally
            If Not IsNothing(dr1) Then dr1.Close()
            If Not IsNothing(dr3) Then dr3.Close()
            If Not IsNothing(dr2) Then dr2.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Compares names after upper-casing both sides, so a payment method reported in different
    ''' letter case still matches its column. It returns False for a table with no columns.
    ''' </summary>
    Private Function Check_Dt_Colname_Exist(ByVal dt As DataTable, ByVal Colname As String) As Boolean
        For i As Integer = 0 To dt.Columns.Count - 1
            If dt.Columns(i).ColumnName.ToString.ToUpper = Colname.ToUpper Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Builds one row per store holding the summed amount for each configured payment method, with
    ''' a per-row 小计 and a final 总计 row.
    ''' </summary>
    Private Sub TJ_jsfs()
        Dim sqlstr As String = ""
        Dim dr1 As OleDbDataReader = Nothing
        Dim dr2 As OleDbDataReader = Nothing
        Dim hjje As Decimal = 0
        Dim rowhj As Decimal = 0

        Dim arrywy() As String = Nothing
        Dim row_id As Integer = -1
        Try

            dt = New DataTable
            dt.Columns.Add("门店名称", GetType(String))
            ' One Decimal column per entry in SysVal_Jsfs_name, so the configured method names
            ' decide which amounts can appear at all.
            For i As Integer = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                dt.Columns.Add(SysVal_Jsfs_name(i), GetType(Decimal))
            Next
            dt.Columns.Add("小计", GetType(Decimal))


            Dim yw_type_str As String = ""
            ' Each ticked box appends its type codes with a leading comma. For example, ticking
            ' sales and returns gives the Lsd, Skd, Fkd and Lsthd codes each quoted and comma-led;
            ' the Trim on the next step then strips the first comma to form a valid IN list.
            If Me.chkyw_xs.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Lsd & "','" & YwDj_Type.Skd & "','" & YwDj_Type.Fkd & "'"
            If Me.chkyw_th.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Lsthd & "'"
            If Me.chkyw_cj.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Cj & "'"
            If Me.chkyw_rj.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Rj & "'"
            If Me.chkyw_hycz.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Hycz & "'"
            If Me.chkqtsr.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Qtsr & "'"
            If Me.chkfyzc.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Fyzc & "'"
            If Me.chkyw_iccz.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.ICcz & "'"
            If Me.chkyw_pf.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Pf_zsd & "'"
            If Me.chkyw_jh.Checked = True Then yw_type_str = yw_type_str & ",'" & YwDj_Type.Jh_zsd & "'"
            yw_type_str = yw_type_str.Trim(",")

            ' If nothing is ticked and chkyw_all is off, the method stops after dt has already
            ' been replaced, but the grid is not rebound.
            If yw_type_str = "" And Me.chkyw_all.Checked = False Then MessageBox.Show("请先选择至少一种业务类型，再进行统计！") : Exit Sub

            ' The store list comes from the cash ledger within the date range, so a store with no
            ' ledger records in that period gets no row.
            sqlstr = "select distinct 门店名称  from [出入金记录]  "
            sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            sqlstr = sqlstr & " order by 门店名称"
            If Not IsNothing(dr1) Then dr1.Close()
            CNmain.RunSql(sqlstr, dr1)
            Do While dr1.Read
                rowhj = 0
                sqlstr = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
                sqlstr = sqlstr & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                ' With chkyw_all ticked, the document-type condition is left out entirely and the
                ' individual boxes have no effect.
                If Me.chkyw_all.Checked = False Then
                    sqlstr = sqlstr & " and 单据类型 in (" & yw_type_str & ")"
                End If
                sqlstr = sqlstr & " and 门店名称 = '" & Replace(dr1("门店名称").ToString, "'", "''") & "'"
                ' When a single store is chosen, the outer query already returned only that store,
                ' so this condition repeats the same match.
                If Not Me.cmbStoreName.Text = "" And Not Me.cmbStoreName.Text = "所有门店" Then
                    sqlstr = sqlstr & " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                End If
                sqlstr = sqlstr & " group by [结算方式]"

                If Not IsNothing(dr2) Then dr2.Close()
                CNmain.RunSql(sqlstr, dr2)

                Dim nrow As DataRow = dt.NewRow
                nrow("门店名称") = dr1("门店名称")


                Do While dr2.Read
                    ' Amounts whose payment method has no matching column are left out of both the
                    ' cell and the row total. For example, method sums of 300 and 50, where only
                    ' the first method has a column, give 小计 300.
                    If Check_Dt_Colname_Exist(dt, dr2("结算方式")) = True Then
                        nrow.Item(dr2("结算方式")) = dr2("hj")
                        rowhj = rowhj + dr2("hj")
                    End If
                Loop

                nrow("小计") = rowhj
                dt.Rows.Add(nrow)
                hjje = hjje + rowhj
            Loop

            ' The total row fills only 门店名称 and 小计; the per-method columns of this row stay
            ' DBNull.
            Dim nrow2 As DataRow = dt.NewRow
            nrow2("门店名称") = "总计"
            nrow2("小计") = hjje
            dt.Rows.Add(nrow2)

            Me.DGV.DataSource = Nothing
            Me.DGV.DataSource = dt

            Me.DGV.Columns("门店名称").Width = 100
            Me.DGV.Columns("门店名称").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Starts at index 1 because column 0 is the store name, and every column after it,
            ' including 小计, is a Decimal amount.
            For ii As Integer = 1 To dt.Columns.Count - 1
                Me.DGV.Columns(ii).Width = 100
                Me.DGV.Columns(ii).DefaultCellStyle.Format = LOA_Str_dj_xsd
                Me.DGV.Columns(ii).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MessageBox.Show("统计失败！" & vbNewLine & ex.Message)
            Exit Sub
        Finally
            If Not IsNothing(dr1) Then dr1.Close()
            If Not IsNothing(dr2) Then dr2.Close()
        End Try
    End Sub
End Class
