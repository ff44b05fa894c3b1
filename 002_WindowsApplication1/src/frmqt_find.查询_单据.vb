' Runs a filtered search over retail sale documents and shows the hits in the grid with a totals
' row. Find_sp_hz builds the query in the shared SqlStr builder from the date range and the filter
' controls, escaping each typed value with Sql_Text. It adds subquery filters for vouchers,
' product criteria, promotions and abnormal settlements. The reader then goes to CLass_Dgv, which
' fills Dt, appends sums and binds DGV. Option Compare Text makes string =/<> case-insensitive
' here, including the sentinel checks such as "所有仓库".
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyHD

Partial Public Class frmqt_find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles single quotes so typed text stays inside a '...' SQL literal, e.g. O'Neil becomes
    ''' O''Neil; Nothing gives an empty string.
    ''' </summary>
    Private Function Sql_Text(ByVal Str_In As String) As String
        If Str_In Is Nothing Then Return ""
        Return Str_In.Replace("'", "''")
    End Function

    Private Sub Find_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        ' Both values are handed to CLass_Dgv for the totals row: T_Sumcol_Text and
        ' T_Sumcol_hjcols, the latter listing the nine columns to total.
        Dim Sumcol_Text As String = "退货"
        Dim sumcol_hj() As String = {"合计数量", _
                                     "合计商品种类", _
                                     "合计金额", _
                                     "合计码洋", _
                                     "合计优惠金额", _
                                     "合计成本金额", _
                                     "合计提成金额", _
                                     "合计毛利金额", _
                                     "本单积分"}

        Dim T_Sqlstr_in As String
        Dim SQLreader As System.Data.OleDb.OleDbDataReader

        T_Sqlstr_in = ""
        ' Starting as Nothing lets Finally tell whether a reader was actually opened.
        SQLreader = Nothing

        Me.Cursor = Cursors.WaitCursor


        Try
            Dim TableName As String = ""
            Dim T_Infotableame As String = ""

            TableName = "零售总表"
            T_Infotableame = "零售明细表"

            ' SqlStr is a form-level builder, recreated on every search so earlier filters never
            ' carry over.
            SqlStr = New Text.StringBuilder

            SqlStr.Append("select " & _
                                " 单据编号, 日期, 仓库,退货,会员卡号,结算方式" & _
                                " ,合计数量,合计商品种类,合计金额,合计码洋,合计优惠金额,合计提成金额,合计成本金额,合计毛利金额,合计毛利率,客户给付,找零金额,找零方式,找零卡号,本单积分,业务员,活动名称,活动类型,单据备注,工号,门店名称,机器编号,欠款,打印,打印时间" & _
                                " from " & TableName & " [zb] ")
            SqlStr.Append(" where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")

            ' One filled box gives a substring match. Both filled give an inclusive text range
            ' compared as strings, so "A100".."A200" also keeps "A1999".
            If Txtdjbh1.Text <> "" And Txtdjbh2.Text = "" Then SqlStr.Append(" and [单据编号] like '%" & Sql_Text(Txtdjbh1.Text) & "%'")
            If Txtdjbh1.Text = "" And Txtdjbh2.Text <> "" Then SqlStr.Append(" and [单据编号] like '%" & Sql_Text(Txtdjbh2.Text) & "%'")
            If Txtdjbh1.Text <> "" And Txtdjbh2.Text <> "" Then SqlStr.Append(" and [单据编号] >= '" & Sql_Text(Txtdjbh1.Text) & "' and 单据编号 <='" & Sql_Text(Txtdjbh2.Text) & "'")

            ' The "所有…" entries are sentinels meaning no filter.
            If cmbck.Text <> "所有仓库" Then SqlStr.Append(" and  [仓库]='" & Sql_Text(cmbck.Text) & "'")
            If cmbywy.Text <> "" Then SqlStr.Append(" and  [业务员]='" & Sql_Text(cmbywy.Text) & "'")
            If cmbdjbz.Text <> "" Then SqlStr.Append(" and  [单据备注] like '%" & Sql_Text(cmbdjbz.Text) & "%'")
            If txthykh.Text <> "" Then SqlStr.Append(" and  会员卡号 = '" & Sql_Text(txthykh.Text) & "'")
            If cmbgh.Text <> "" Then SqlStr.Append(" and  工号 = '" & Sql_Text(cmbgh.Text) & "'")
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then SqlStr.Append(" and  门店名称 = '" & Sql_Text(cmbStoreName.Text) & "'")
            If cmbjqbh.Text <> "" Then SqlStr.Append(" and  机器编号 = '" & Sql_Text(cmbjqbh.Text) & "'")
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then SqlStr.Append(" and [结算方式] like '%" & Sql_Text(cmbjsfs.Text) & "%'")

            Dim jefw_sql_str As String = ""

            ' The returned fragment is appended directly after the previous condition; an empty
            ' result means no amount range was set.
            jefw_sql_str = UC_jefwdj.get_sql("zb.合计金额")
            If jefw_sql_str <> "" Then SqlStr.Append(jefw_sql_str)

            If chkdjj_name.Checked Then
                '查询代券的时候 要具体的知道是哪个代金券
                Dim sql_str As String = ""
                ' Without a voucher name, every retail document in the date range that took a
                ' voucher payment matches. With a name, the cash records are joined to 代金券 on card
                ' number = voucher number to match that voucher's name.
                If txtdjj_name.Text = "" Then
                    sql_str = "select 单据类型_单据编号 as 单据编号 from 出入金记录 where 结算方式='代金券' and 单据类型='" & YwDj_Type.Lsd & "'  " & _
                    "and [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                Else
                    sql_str = "select 单据类型_单据编号 as 单据编号 " & _
                       " from 出入金记录 crj left join 代金券 djj on crj.会员卡号=djj.券号码 where djj.名称='" & Sql_Text(txtdjj_name.Text) & "'" & _
                        "and crj.结算方式='代金券' and  crj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                End If
                SqlStr.Append(" and  单据编号 in (" & sql_str & ")")
            End If

            
            If panjszt.Visible = True Then
                ' Checking both or neither adds no condition; only a single checked box narrows by
                ' 欠款.
                If (chkjszt_jq.Checked = True And chkjszt_qk.Checked = True) = False Then
                    If chkjszt_jq.Checked = True Then SqlStr.Append(" and [欠款]=false")
                    If chkjszt_qk.Checked = True Then SqlStr.Append(" and [欠款]=true")
                End If
            End If

            ' The same both-or-neither rule applies to sale versus return.
            If (chkzt_sale.Checked = True And chkzt_TH.Checked = True) = False Then
                If chkzt_sale.Checked = True Then SqlStr.Append(" and  [退货]='销售'")
                If chkzt_TH.Checked = True Then SqlStr.Append(" and  [退货]='退货'")
            End If


            ' "sql" takes product criteria from the embedded search panel only when
            ' Find_SP_Window_FLag is set. "outform_in_sqlstr" uses the caller's clause. Any other
            ' value leaves T_Sqlstr_in empty.
            Select Case Find_Type.ToLower()
                Case "sql"
                    If Find_SP_Window_FLag Then
                        T_Sqlstr_in = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If

                Case "outform_in_sqlstr"
                    T_Sqlstr_in = Outform_in_Sqlstr
            End Select
            ' T_Sqlstr_in is a WHERE body on bookinfo. The chain runs matching bkid to the detail
            ' lines holding them, then to their document numbers.
            If T_Sqlstr_in <> "" Then
                Dim bkid_sql As String = ""
                bkid_sql = "select [bkid] from [bookinfo] where " & T_Sqlstr_in

                Dim tzs_sql As String = ""
                tzs_sql = "select [单据编号] from " & T_Infotableame & " where [bkid] in (" & bkid_sql & ")"
                SqlStr.Append(" and [单据编号] in (" & tzs_sql & ")")
            End If


            '活动类型 或者活动名字
            If cmbhdname.Text <> "" Or cmbhdtype.Text <> "" Then
                ' A chosen promotion name overrides the type: the looked-up type is written back
                ' into the visible combo box.
                If cmbhdname.Text <> "" Then cmbhdtype.Text = Mdl_零售活动.Get_hdtype_from_hdmc(cmbhdname.Text)

                ' For this type the promotion is recorded on the header row; other types are
                ' filtered through the detail table.
                If cmbhdtype.Text = LSHD.MJJE Then
                    If cmbhdname.Text <> "" Then SqlStr.Append(" and [活动名称] ='" & Sql_Text(cmbhdname.Text) & "'")
                    If cmbhdtype.Text <> "" Then SqlStr.Append(" and [活动类型] ='" & Sql_Text(cmbhdtype.Text) & "'")

                Else
                    Dim hd_sql As String = "select [单据编号] from " & T_Infotableame

                    ' The first added condition gets " where " and the next gets " and ", since
                    ' "where" then appears in hd_sql.
                    If cmbhdname.Text <> "" Then hd_sql = hd_sql & IIf(hd_sql.IndexOf("where") > 0, " and ", " where ") & " [活动名称] ='" & Sql_Text(cmbhdname.Text) & "'"
                    If cmbhdtype.Text <> "" Then hd_sql = hd_sql & IIf(hd_sql.IndexOf("where") > 0, " and ", " where ") & " [活动类型] ='" & Sql_Text(cmbhdtype.Text) & "'"

                    SqlStr.Append(" and [单据编号] in (" & hd_sql & ")")
                End If
            End If

            If chkonly_disp_ycjs.Checked Then
                Dim jsd_sql As String = "select 单据编号 from 异常结算单据 where 业务类型='" & YwDj_Type.Lsd & "'"
                SqlStr.Append(" and [单据编号] in (" & jsd_sql & ")")

            End If

            SqlStr.Append(" order by [单据编号]")


            Call Mdl_prompt.Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' SQLreader comes back from RunSql and is only read by CLass_Dgv below.
            Call CNmain.RunSql(SqlStr.ToString, SQLreader)

            Dt = New Data.DataTable()

            DGV.DataSource = Nothing
            ' All T_ properties must be set before OC_SQLreader_fill_DT, which reads them.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV

            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sumcol_hj
            CLass_Dgv.T_Add_NO = True

            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()


            CLass_Dgv.OC_SQLreader_fill_DT()

            ' The sum row is appended last, so Rows.Count - 1 below addresses it.
            CLass_Dgv.OC_DT_Add_SumRow()

            Dim hjmoney As Decimal = OC_DbFiledVal_Ret_DecimalVal(CLass_Dgv.T_Dt.Rows(CLass_Dgv.T_Dt.Rows.Count - 1).Item("合计金额"))
            Dim hjm_money As Decimal = OC_DbFiledVal_Ret_DecimalVal(CLass_Dgv.T_Dt.Rows(CLass_Dgv.T_Dt.Rows.Count - 1).Item("合计毛利金额"))

            ' A margin rate cannot be summed, so the totals row gets one recomputed from the
            ' summed amount and summed margin.
            CLass_Dgv.T_Dt.Rows(CLass_Dgv.T_Dt.Rows.Count - 1).Item("合计毛利率") = Cmp_Mll(hjmoney, hjm_money)

            CLass_Dgv.OC_Dt_To_Dgv()

            '设置颜色
            CLass_Dgv.Set_Dgv_djzt_ThDJ_Color("退货")

            Call Check_Qx()

        Catch ex As Exception
            ' Any failure while building, running or filling ends up here; the grid may keep
            ' whatever was loaded before the error.
            MsgBox("查找零售单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        Finally
            ' Runs on success and failure alike, so the reader is closed, the cursor restored and
            ' the wait prompt removed.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Windows.Forms.Cursors.Default

            Call Mdl_prompt.Prompt_Proc_Close()
        End Try

    End Sub
End Class
