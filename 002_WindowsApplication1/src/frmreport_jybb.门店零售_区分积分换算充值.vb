' Builds a per-store cash report for the date range set in DTPrq1 and DTPrq2, and shows it in DGV.
' The stores come from the 出入金记录 ledger, and an optional filter in cmbStoreName narrows them. Each
' store gets a summary row of amounts by document type, with member top-ups split into
' points-converted and ordinary parts. Below that come one row per settlement method with the
' store's retail sales and returns, then a blank row. Per-method figures add up across stores in
' arrays indexed like SysVal_Jsfs_name, which feed the closing total rows. Option Compare Text
' makes the string matches on document type and method name case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg

Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the form-level dt on every run. rd1 walks the stores while rd2, rd3 and rd4 run
    ''' nested queries, so each reader is closed before it is reused.
    ''' </summary>
    Private Sub TJ_StoreName_onlysale_区分出积分换算充值()
        Dim str_sql As String = ""
        Dim rd1 As OleDb.OleDbDataReader = Nothing
        Dim rd2 As OleDb.OleDbDataReader = Nothing
        Dim rd3 As OleDb.OleDbDataReader = Nothing
        Dim rd4 As OleDb.OleDbDataReader

        Dim Cash As Decimal = 0    '现金
        Dim Ic As Decimal = 0      '礼品卡

        ' Zk and Cj hold their ledger sums negated, and the subtotal subtracts them.
        Dim Zk As Decimal = 0      '退货
        Dim Cj As Decimal = 0      '出金
        Dim Rj As Decimal = 0      '入金
        Dim Hycz As Decimal = 0    '会员充值
        Dim jf_Hycz As Decimal = 0    '积分换算充值
        ' Sums only the store summary subtotals and ends up in the final 总计 row; per-method rows
        ' never add to it.
        Dim XjHj As Decimal = 0    '小计合计
        Dim JzY_s() As Decimal     '出纳结余总计
        ' These arrays are sized to SysVal_Jsfs_name, so slot i always belongs to method name i.
        ReDim JzY_s(SysVal_Jsfs_name.GetUpperBound(0))
        Dim Lsd_j() As Decimal '零售单金额
        ReDim Lsd_j(SysVal_Jsfs_name.GetUpperBound(0))
        Dim Lsthd_j() As Decimal '零售退货单
        ReDim Lsthd_j(SysVal_Jsfs_name.GetUpperBound(0))
        Dim Xse_j() As Decimal '销售额
        ReDim Xse_j(SysVal_Jsfs_name.GetUpperBound(0))

        rd4 = Nothing
        Dim i As Integer
        Try
            For i = 0 To Lsd_j.GetUpperBound(0)
                Lsd_j(i) = 0
                Lsthd_j(i) = 0
                Xse_j(i) = 0
            Next
            dt = New DataTable
            '添加表头
            dt.Columns.Add("门店名称", GetType(String))
            dt.Columns.Add("销售", GetType(Decimal))
            dt.Columns.Add("退货", GetType(Decimal))
            dt.Columns.Add("出金", GetType(Decimal))
            dt.Columns.Add("入金", GetType(Decimal))
            dt.Columns.Add("会员充值", GetType(Decimal))
            dt.Columns.Add("会员积分换算充值", GetType(Decimal))
            dt.Columns.Add("IC卡充值", GetType(Decimal))
            dt.Columns.Add("小计", GetType(Decimal))

            ' Only stores with ledger entries in the range are listed, and the dates are written
            ' inside ### delimiters.
            str_sql = "select distinct 门店名称  from [出入金记录]  "
            str_sql &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' An empty selection or 所有门店 means no store filter; single quotes are doubled before
            ' the name goes into the SQL text.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                str_sql &= " and [门店名称]='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            str_sql = str_sql & " order by 门店名称"
            If Not IsNothing(rd1) Then rd1.Close()
            Call CNmain.RunSql(str_sql, rd1)

            While rd1.Read

                str_sql = "select 单据类型,sum([金额]) as [hj]  from [出入金记录] "
                str_sql &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                    DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                ' One grouped query per store returns a sum for each of the six document types
                ' that has rows in the range.
                str_sql &= " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "','" & YwDj_Type.Cj & "','" & YwDj_Type.Rj & "','" & YwDj_Type.Hycz & "','" & YwDj_Type.ICcz & "')"

                str_sql = str_sql & " and [门店名称]='" & Replace(rd1("门店名称").ToString(), "'", "''") & "'"

                str_sql = str_sql & " group by [单据类型]"
                If Not IsNothing(rd2) Then rd2.Close()
                Call CNmain.RunSql(str_sql, rd2)
                ' When none of the six types match, a row is added through
                ' TJ_StoreName_Add_Emp_Row, and the summary row below still follows with all
                ' zeros.
                If Not rd2.HasRows Then
                    TJ_StoreName_Add_Emp_Row(dt, rd1("门店名称"))
                End If
                ' Reset per store so one store's sums never carry into the next.
                Cash = 0 : Ic = 0
                Zk = 0 : Cj = 0 : Rj = 0 : Hycz = 0 : jf_Hycz = 0
                While rd2.Read
                    Select Case rd2("单据类型")
                        Case YwDj_Type.Lsd
                            Cash = rd2("hj")
                        Case YwDj_Type.Lsthd
                            ' Example: a return sum of -50 gives Zk = 50, which the subtotal then
                            ' subtracts.
                            Zk = rd2("hj") * -1
                        Case YwDj_Type.Cj
                            Cj = rd2("hj") * -1
                        Case YwDj_Type.Rj
                            Rj = rd2("hj")
                        ' The grouped top-up sum is not used here; two more queries split it by
                        ' the 备注 marker instead.
                        Case YwDj_Type.Hycz
                            '------查[积分换算充值金额]------
                            str_sql = "select  sum([金额]) as [hj]  from [出入金记录] "
                            str_sql &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                                DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                            str_sql &= " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "','" & YwDj_Type.Cj & "','" & YwDj_Type.Rj & "','" & YwDj_Type.Hycz & "','" & YwDj_Type.ICcz & "')"

                            str_sql = str_sql & " and [门店名称]='" & Replace(rd1("门店名称").ToString(), "'", "''") & "'"
                            str_sql = str_sql & " and [单据类型]='" & YwDj_Type.Hycz & "'"
                            ' Only rows marked 积分换算充值金额 count as points-converted top-ups.
                            str_sql = str_sql & " and [备注]='积分换算充值金额'"
                            If Not IsNothing(rd4) Then rd4.Close()
                            Call CNmain.RunSql(str_sql, rd4)
                            ' An aggregate query normally returns one row even when nothing
                            ' matches, so the conversion helper receives whatever null the sum
                            ' produces.
                            If rd4.HasRows Then
                                rd4.Read()
                                jf_Hycz = OC_DbFiledVal_Ret_DecimalVal(rd4("hj"))
                            End If
                            '-----------------------------------------------
                            str_sql = "select  sum([金额]) as [hj]  from [出入金记录] "
                            str_sql &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                                DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                            str_sql &= " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "','" & YwDj_Type.Cj & "','" & YwDj_Type.Rj & "','" & YwDj_Type.Hycz & "','" & YwDj_Type.ICcz & "')"

                            str_sql = str_sql & " and [门店名称]='" & Replace(rd1("门店名称").ToString(), "'", "''") & "'"
                            str_sql = str_sql & " and [单据类型]='" & YwDj_Type.Hycz & "'"
                            ' The IS NULL test is needed because a null 备注 fails the <> comparison
                            ' in SQL, and those rows would be lost from ordinary top-ups.
                            str_sql = str_sql & " and ([备注] <> '积分换算充值金额' or [备注] is null)"
                            If Not IsNothing(rd4) Then rd4.Close()
                            Call CNmain.RunSql(str_sql, rd4)
                            If rd4.HasRows Then
                                rd4.Read()
                                Hycz = OC_DbFiledVal_Ret_DecimalVal(rd4("hj"))
                            End If

                        Case YwDj_Type.ICcz
                            Ic = rd2("hj")
                    End Select
                End While

                Dim dr1 As DataRow
                dr1 = dt.NewRow
                dr1("门店名称") = rd1("门店名称")
                dr1("销售") = Cash
                dr1("退货") = Zk
                dr1("出金") = Cj
                dr1("入金") = Rj
                dr1("会员充值") = Hycz
                dr1("会员积分换算充值") = jf_Hycz
                dr1("IC卡充值") = Ic

                ' Example: Cash 1000, Zk 50, Cj 200, Rj 100, Ic 300, jf_Hycz 20, Hycz 80 gives
                ' 1000-50-200+100+300+20+80 = 1250.
                dr1("小计") = Cash - Zk - Cj + Rj + Ic + jf_Hycz + Hycz
                XjHj += dr1("小计")
                dt.Rows.Add(dr1)

                '逐个结算方式添加一行
                Dim Hj As Decimal = 0
                ' Settlement methods are taken only from this store's retail sale and return rows,
                ' so the per-method rows cover sales and returns alone.
                str_sql = "select distinct 结算方式 from [出入金记录] "
                str_sql &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                    DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                str_sql &= " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                str_sql = str_sql & " and [门店名称]='" & Replace(rd1("门店名称").ToString(), "'", "''") & "'"
                str_sql = str_sql & " order by [结算方式]"
                If Not IsNothing(rd3) Then rd3.Close()
                Call CNmain.RunSql(str_sql, rd3)
                While rd3.Read
                    ' Per-method rows fill only 销售 and 退货, and their other cells stay empty.
                    Cash = 0 : Zk = 0 : Cj = 0 : Rj = 0

                    Hj = 0
                    Ic = 0
                    '求结算方式零售单，零售退货的总金额
                    str_sql = "select   单据类型 ,sum([金额]) as [hj] from [出入金记录] "
                    str_sql &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                        DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    str_sql &= " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"

                    ' Each method gets its own grouped query, narrowed by both method and store.
                    str_sql = str_sql & " and [结算方式]='" & Replace(rd3("结算方式").ToString(), "'", "''") & "'"
                    str_sql = str_sql & " and [门店名称]='" & Replace(rd1("门店名称").ToString(), "'", "''") & "'"
                    str_sql = str_sql & " group by 单据类型"
                    If Not IsNothing(rd2) Then rd2.Close()
                    Call CNmain.RunSql(str_sql, rd2)
                    While rd2.Read
                        Select Case rd2("单据类型")
                            Case YwDj_Type.Lsd
                                Cash = rd2("hj")
                            Case YwDj_Type.Lsthd
                                Zk = rd2("hj") * -1
                        End Select
                    End While
                    dr1 = dt.NewRow
                    ' The brackets mark these rows as per-method lines under the store row above
                    ' them.
                    dr1("门店名称") = "【" & rd3("结算方式") & "】"
                    dr1("销售") = Cash
                    dr1("退货") = Zk
                    dt.Rows.Add(dr1)
                    ' A method name missing from SysVal_Jsfs_name still gets its own row but adds
                    ' nothing to the totals. Example: Cash 500 and Zk 20 add 480 to Xse_j.
                    For i = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                        If SysVal_Jsfs_name(i) = rd3("结算方式") Then
                            Lsd_j(i) += Cash
                            Lsthd_j(i) += Zk
                            Xse_j(i) += Cash - Zk
                        End If
                    Next
                End While

                '加一条空白行
                TJ_StoreName_Add_Emp_Row(dt, "")

            End While
            '添加合计行，逐个结算方式计算累计销售、累计退货，小计保存的是销售额
            For i = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                ' One total row per configured method. Here 小计 holds net sales (sales minus
                ' returns), not the store-style subtotal.
                Dim dr As DataRow = dt.NewRow
                dr("门店名称") = "总计【" & SysVal_Jsfs_name(i) & "】"
                dr("销售") = Lsd_j(i)
                dr("退货") = Lsthd_j(i)
                dr("小计") = Xse_j(i)
                dt.Rows.Add(dr)
            Next
            ' The grand total fills only 小计, with the sum of every store summary subtotal.
            Dim dr_总计 As DataRow = dt.NewRow
            dr_总计("门店名称") = "总计"
            dr_总计("小计") = XjHj
            dt.Rows.Add(dr_总计)

            ' The grid is unbound before the new table is attached, so it picks up the fresh
            ' columns.
            DGV.DataSource = Nothing
            DGV.DataSource = dt
            DGV.Columns("门店名称").Width = 100
            DGV.Columns("门店名称").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns("销售").Width = 100
            ' Every amount column shares the LOA_Str_dj_xsd format and right alignment.
            DGV.Columns("销售").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("销售").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("退货").Width = 100
            DGV.Columns("退货").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("退货").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("出金").Width = 100
            DGV.Columns("出金").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("出金").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("入金").Width = 100
            DGV.Columns("入金").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("入金").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("会员充值").Width = 100
            DGV.Columns("会员充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("会员充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' This column is wider than the other amount columns.
            DGV.Columns("会员积分换算充值").Width = 150
            DGV.Columns("会员积分换算充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("会员积分换算充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("IC卡充值").Width = 100
            DGV.Columns("IC卡充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("IC卡充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("小计").Width = 100
            DGV.Columns("小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
            ' Exit Sub leaves after the message, but Finally still closes the readers.
            MessageBox.Show("统计失败！" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            ' Every reader that was opened is closed here, whether the run succeeded or failed.
            If Not IsNothing(rd1) Then rd1.Close()
            If Not IsNothing(rd3) Then rd3.Close()
            If Not IsNothing(rd2) Then rd2.Close()
            If Not IsNothing(rd4) Then rd4.Close()
        End Try
    End Sub

End Class
