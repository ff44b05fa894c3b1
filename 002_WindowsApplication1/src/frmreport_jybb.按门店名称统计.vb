' Builds a per-store cash-in and cash-out report from the 出入金记录 table for the date range in DTPrq1
' and DTPrq2, optionally limited to the store chosen in cmbStoreName, and binds it to DGV. For
' each distinct store it writes one summary row of amounts grouped by document type. Beneath that
' it writes one bracketed row per payment method, then an optional 实收 row and a separator row.
' Totals per payment method and across stores build up in local variables during the store loop
' and become the closing 总计 rows. Option Compare Text makes the string comparisons against 所有门店,
' payment method names and 会员卡 case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

#Region "出入金记录 门店"

    ''' <summary>
    ''' Runs three nested queries through CNmain.RunSql: stores, then document-type sums per store,
    ''' then payment-method sums per store. The Hz reader is reused by the inner two.
    ''' </summary>
    Private Sub TJ_StoreName()
        lbssje_readme.Visible = True
        Dim YwRecord_MD As OleDbDataReader = Nothing
        Dim YwRecord_Hz As OleDbDataReader = Nothing
        Dim YwRecord_JsFS As OleDbDataReader = Nothing

        Dim DJ_Str As String = ""


        ' All_ljxse collects per-method amounts except 会员卡, and All_ljtje collects each store's
        ' 小计. The two are compared at the end.
        Dim All_ljxse As Decimal
        Dim All_ljtje As Decimal

        ' Parallel to SysVal_Jsfs_name: slot i accumulates, across all stores, the amount for the
        ' payment method named at index i.
        Dim All_Jsfs_Total(SysVal_Jsfs_name.GetUpperBound(0)) As Decimal

        Dim ljxse As Decimal
        Dim tje As Decimal


        Dim thj As Decimal
        Dim xs As Decimal
        Dim hycz As Decimal
        Dim ICcz As Decimal
        Dim Qtsr As Decimal
        Dim Fyzc As Decimal
        Dim Pf_zsd As Decimal
        Dim Jh_zsd As Decimal
        Dim Skd As Decimal
        Dim Fkd As Decimal
        Dim Qcjz As Decimal


        thj = 0
        tje = 0
        ljxse = 0
        hycz = 0
        ICcz = 0
        Qtsr = 0
        Fyzc = 0
        Pf_zsd = 0
        Jh_zsd = 0
        Qcjz = 0
        Skd = 0
        Fkd = 0

        All_ljxse = 0
        All_ljtje = 0

        Try

            For i = 0 To All_Jsfs_Total.GetUpperBound(0)
                All_Jsfs_Total(i) = 0

            Next

            ' dt is not declared in this method, so the shared table is replaced on every run
            ' rather than appended to.
            dt = New DataTable
            dt.Columns.Add("门店名称", GetType(String))
            dt.Columns.Add("小计", GetType(Decimal))


            dt.Columns.Add("销售", GetType(Decimal))
            dt.Columns.Add("退货", GetType(Decimal))
            dt.Columns.Add("出金", GetType(Decimal))
            dt.Columns.Add("入金", GetType(Decimal))


            dt.Columns.Add("会员充值", GetType(Decimal))
            dt.Columns.Add("IC卡充值", GetType(Decimal))

            dt.Columns.Add("批销", GetType(Decimal))
            dt.Columns.Add("采购", GetType(Decimal))

            dt.Columns.Add("其它收入", GetType(Decimal))
            dt.Columns.Add("费用支出", GetType(Decimal))


            dt.Columns.Add("收款单", GetType(Decimal))
            dt.Columns.Add("付款单", GetType(Decimal))

            dt.Columns.Add("其它", GetType(Decimal))

            ' Both date bounds go into BETWEEN, so records on either end date are included.
            DJ_Str = "select distinct 门店名称  from [出入金记录]  "
            DJ_Str += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' An empty selection or 所有门店 leaves the store filter off. A chosen name has single
            ' quotes doubled so it stays inside the SQL literal.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                DJ_Str += " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            DJ_Str += " order by 门店名称"

            If Not IsNothing(YwRecord_MD) Then YwRecord_MD.Close()
            CNmain.RunSql(DJ_Str, YwRecord_MD)

            '读取每个分店的记录
            While YwRecord_MD.Read

                ' One row per document type for this store. Each type's sum lands in its own
                ' variable below.
                DJ_Str = "select 单据类型,sum([金额]) as [hj]  from [出入金记录] "
                DJ_Str += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                DJ_Str += " and [门店名称]='" & YwRecord_MD("门店名称").ToString().Replace("'", "''") & "'"
                DJ_Str += " group by [单据类型]"

                ' The Hz reader is closed before RunSql refills it, because the same variable also
                ' holds the previous store's payment-method query.
                If Not IsNothing(YwRecord_Hz) Then YwRecord_Hz.Close()

                CNmain.RunSql(DJ_Str, YwRecord_Hz)
                ' If a store returns no type rows, the store name is passed to
                ' TJ_StoreName_Add_Emp_Row before the zero-valued summary row is added.
                If Not YwRecord_Hz.HasRows Then
                    TJ_StoreName_Add_Emp_Row(dt, CStr(YwRecord_MD("门店名称")))

                End If
                ' Reset per store so a document type absent for this store shows 0 instead of the
                ' previous store's value.
                ljxse = 0
                tje = 0
                thj = 0
                xs = 0
                hycz = 0
                ICcz = 0
                Qtsr = 0
                Fyzc = 0
                Pf_zsd = 0
                Jh_zsd = 0
                Skd = 0
                Fkd = 0
                Qcjz = 0

                While YwRecord_Hz.Read
                    ' Returns, cash-out, expenses, purchases and payments are negated here and
                    ' then subtracted in 小计. A type stored as -100 therefore shows as 100 and
                    ' still reduces the subtotal by 100.
                    Select Case YwRecord_Hz("单据类型")
                        Case YwDj_Type.Lsd
                            ljxse = YwRecord_Hz("hj")
                        Case YwDj_Type.Lsthd
                            tje = YwRecord_Hz("hj") * -1
                        Case YwDj_Type.Cj
                            thj = YwRecord_Hz("hj") * -1
                        Case YwDj_Type.Rj
                            xs = YwRecord_Hz("hj")
                        Case YwDj_Type.Hycz
                            hycz = YwRecord_Hz("hj")
                        Case YwDj_Type.ICcz
                            ICcz = YwRecord_Hz("hj")
                        Case YwDj_Type.Qtsr
                            Qtsr = YwRecord_Hz("hj")
                        Case YwDj_Type.Fyzc
                            Fyzc = YwRecord_Hz("hj") * -1
                        Case YwDj_Type.Pf_zsd
                            Pf_zsd = YwRecord_Hz("hj")
                        Case YwDj_Type.Jh_zsd
                            Jh_zsd = YwRecord_Hz("hj") * -1
                        Case YwDj_Type.Skd
                            Skd = YwRecord_Hz("hj")
                        Case YwDj_Type.Fkd

                            Fkd = YwRecord_Hz("hj") * -1
                        Case YwDj_Type.Qcjz

                            ' Qcjz and every unlisted document type add into the same variable, so
                            ' all of them appear together in the 其它 column.
                            Qcjz += YwRecord_Hz("hj")
                        Case Else
                            Qcjz += YwRecord_Hz("hj")

                    End Select

                End While

                Dim dr As DataRow = dt.NewRow
                dr("门店名称") = YwRecord_MD("门店名称")
                dr("销售") = ljxse
                dr("退货") = tje
                dr("出金") = thj
                dr("入金") = xs
                dr("会员充值") = hycz
                dr("IC卡充值") = ICcz
                dr("批销") = Pf_zsd
                dr("采购") = Jh_zsd
                dr("其它收入") = Qtsr
                dr("费用支出") = Fyzc
                dr("收款单") = Skd
                dr("付款单") = Fkd
                dr("其它") = Qcjz

                ' Worked example: 销售 1000, 退货 stored -100 (so tje 100), 费用支出 stored -30 (so Fyzc
                ' 30), and 其它 5 give 1000 - 100 - 30 + 5 = 875.
                dr("小计") = ljxse - tje - thj + xs + hycz + ICcz - Jh_zsd - Fyzc + Pf_zsd + Qtsr + Skd - Fkd + Qcjz
                ' Only store summary rows feed All_ljtje. Bracketed method rows and 实收 rows are
                ' excluded from the grand 总计.
                All_ljtje += dr("小计")
                dt.Rows.Add(dr)


                Dim SjsrHj As Decimal = 0 '实收
                Dim SjsrFlag As Boolean = False
                ' ''实收部分
                DJ_Str = "select distinct 结算方式 from [出入金记录] "
                DJ_Str += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                DJ_Str += " and [门店名称]='" & YwRecord_MD("门店名称").ToString().Replace("'", "''") & "'"

                DJ_Str += " order by [结算方式]"

                If Not IsNothing(YwRecord_JsFS) Then YwRecord_JsFS.Close()

                CNmain.RunSql(DJ_Str, YwRecord_JsFS)
                While YwRecord_JsFS.Read
                    ' tje is reset here and never set inside this loop, so the later ljxse - tje
                    ' adds just the method's sum.
                    ljxse = 0
                    tje = 0
                    thj = 0
                    xs = 0
                    hycz = 0

                    DJ_Str = "select   sum([金额]) as [hj] from [出入金记录] "
                    DJ_Str += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

                    DJ_Str += " and [结算方式]='" & YwRecord_JsFS("结算方式").ToString().Replace("'", "''") & "'"
                    DJ_Str += " and [门店名称]='" & YwRecord_MD("门店名称").ToString().Replace("'", "''") & "'"

                    If Not IsNothing(YwRecord_Hz) Then YwRecord_Hz.Close()
                    CNmain.RunSql(DJ_Str, YwRecord_Hz)
                    While YwRecord_Hz.Read()

                        ' The query has no GROUP BY and returns a single row. A NULL sum is passed
                        ' through OC_DbFiledVal_Ret_DecimalVal before use.
                        ljxse = OC_DbFiledVal_Ret_DecimalVal(YwRecord_Hz("hj"))



                    End While
                    ''记录小计部分
                    Dim dr1 As DataRow = dt.NewRow
                    ' Method rows reuse the store-name column, wrapped in 【】, and fill only 小计.
                    dr1("门店名称") = "【" & YwRecord_JsFS("结算方式") & "】"

                    dr1("小计") = ljxse
                    dt.Rows.Add(dr1)

                    For i = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                        ' A method name not present in SysVal_Jsfs_name still gets its own row but
                        ' adds to no 总计【…】 slot.
                        If SysVal_Jsfs_name(i) = YwRecord_JsFS("结算方式").ToString() Then
                            All_Jsfs_Total(i) += ljxse - tje

                        End If


                    Next


                    ' 会员卡 amounts are kept out of both the store's 实收 figure and All_ljxse.
                    If YwRecord_JsFS("结算方式").ToString() <> "会员卡" Then
                        SjsrHj += ljxse
                        All_ljxse += ljxse
                    Else

                        SjsrFlag = True


                    End If


                End While
                '如果有会员卡 再显示实收情况
                If SjsrFlag = True Then
                    ' Shown only when the store used 会员卡, since otherwise 实收 would equal the sum
                    ' of the method rows above.
                    Dim dr3 As DataRow = dt.NewRow
                    dr3("门店名称") = "*实收金额*"

                    dr3("小计") = SjsrHj
                    dt.Rows.Add(dr3)
                End If

                ' Adds a separator after each store's block; an empty string is passed instead of
                ' a store name.
                TJ_StoreName_Add_Emp_Row(dt, "")

            End While


            ' One total row is written for every configured payment method, including methods with
            ' zero activity in the range.
            For i = 0 To SysVal_Jsfs_name.GetUpperBound(0)

                Dim dr2 As DataRow = dt.NewRow
                dr2("门店名称") = "总计【" & SysVal_Jsfs_name(i) & "】"

                dr2("小计") = All_Jsfs_Total(i)
                dt.Rows.Add(dr2)
            Next

            Dim dre As DataRow = dt.NewRow
            dre("门店名称") = "总计"

            dre("小计") = All_ljtje
            dt.Rows.Add(dre)

            ' The overall 实收 row is added only when the receipts total (without 会员卡) differs from
            ' the sum of store subtotals.
            If All_ljtje <> All_ljxse Then
                Dim dr3 As DataRow = dt.NewRow
                dr3("门店名称") = "*实收总计*"

                dr3("小计") = All_ljxse
                dt.Rows.Add(dr3)
            End If


            ' Clearing DataSource first forces DGV to rebuild its columns from the new dt. The
            ' column settings below depend on those columns existing.
            DGV.DataSource = Nothing
            DGV.DataSource = dt

            ' Every amount column gets the same width, the LOA_Str_dj_xsd format and right
            ' alignment. A column added to dt needs a matching block here.
            DGV.Columns("门店名称").Width = 100
            DGV.Columns("门店名称").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            DGV.Columns("销售").Width = 100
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


            ''会员充值
            DGV.Columns("会员充值").Width = 100
            DGV.Columns("会员充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("会员充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            DGV.Columns("IC卡充值").Width = 100
            DGV.Columns("IC卡充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("IC卡充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("批销").Width = 100
            DGV.Columns("批销").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("批销").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            DGV.Columns("采购").Width = 100
            DGV.Columns("采购").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("采购").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            DGV.Columns("其它收入").Width = 100
            DGV.Columns("其它收入").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("其它收入").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            DGV.Columns("费用支出").Width = 100
            DGV.Columns("费用支出").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("费用支出").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("收款单").Width = 100
            DGV.Columns("收款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("收款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            DGV.Columns("付款单").Width = 100
            DGV.Columns("付款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("付款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("其它").Width = 100
            DGV.Columns("其它").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("其它").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            DGV.Columns("小计").Width = 100
            DGV.Columns("小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        Catch ex As Exception
            ' On any failure the user sees the message. Rows built before the error are not bound
            ' if the failure came before the DataSource assignment.
            MessageBox.Show("统计失败！" & vbNewLine & ex.Message)
        Finally
            ' All three readers are closed here whether the report finished or failed, since each
            ' may still be open at that point.
            If Not IsNothing(YwRecord_MD) Then YwRecord_MD.Close()
            If Not IsNothing(YwRecord_JsFS) Then YwRecord_JsFS.Close()
            If Not IsNothing(YwRecord_Hz) Then YwRecord_Hz.Close()

        End Try
    End Sub
#End Region


End Class
