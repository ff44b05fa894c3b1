' Builds and runs a per-product summary of retail sales and returns. Every filter on the form is
' first gathered into one shared FROM/WHERE fragment. That fragment feeds a sales subquery and a
' returns subquery, which are joined with UNION ALL, totalled again per bkid, joined to bookinfo
' and then to a stock figure. The resulting reader goes to CLass_Dgv, which fills a fresh
' DataTable, appends a totals row and binds it to DGV. Option Compare Text makes the string tests
' against the combo texts below case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports System.Text
Partial Public Class frmqt_find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Find_Type "sql" takes the product filter from the find window, and "outform_in_sqlstr" takes
    ''' it from Outform_in_Sqlstr. Any other value adds no product filter.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Find_Jh_where As String = ""
        Const Sumcol_Text As String = "品名"
        ' These names must match the column aliases produced by the final query, because CLass_Dgv
        ' totals these columns in the sum row.
        Dim Hjrow_cols() As String = {"销售数量", "销售码洋", "销售金额", "退货数量", "退货码洋", "退货金额", "小计数量", "小计码洋", "小计金额", _
                                    "毛利金额", "总进货数量", "库存数"}
        Dim Sql_Mx_where As StringBuilder, SQL_query_djmx As OleDbDataReader = Nothing
        Dim Sql_SP_Where As String, Sql2 As String = ""

        Dim Sql3 As String
        Dim str如果数据库是ACCESS优化结构使用 As String
        Dim Sqllsd As String = "", SqlTh As String = ""
        Dim str这个单据不是异常结算 As String
        Dim str2 As String, str3 As String, str4 As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Lsd As String = ""
            Dim Lsdmx As String = ""
            Lsd = "[零售总表]"
            Lsdmx = "[零售明细表]"
            Sql_Mx_where = New StringBuilder
            ' Sql_Mx_where holds the FROM and WHERE text that both the sales and the returns
            ' subqueries reuse, so every filter added here applies to both.
            Sql_Mx_where.Append(" from  " & Lsdmx & "  djmx left join " & Lsd & " dj on [djmx].[单据编号]=[dj].[单据编号]")
            Sql_Mx_where.Append(" where dj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            ' Bill-number filter: when only one box is filled, it does a substring LIKE match.
            ' When both are filled, it does an inclusive string range, so 'A01' and 'A05' give >=
            ' 'A01' and <= 'A05'.
            If Txtdjbh1.Text <> "" And Txtdjbh2.Text = "" Then
                ' Each user value has its single quotes doubled so that it stays inside its SQL
                ' string literal.
                Sql_Mx_where.Append(" and djmx.[单据编号] like '%").Append(Txtdjbh1.Text.Replace("'", "''")).Append("%'")
            End If
            If Txtdjbh1.Text = "" And Txtdjbh2.Text <> "" Then
                Sql_Mx_where.Append(" and djmx.[单据编号] like '%").Append(Txtdjbh2.Text.Replace("'", "''")).Append("%'")
            End If
            If Txtdjbh1.Text <> "" And Txtdjbh2.Text <> "" Then
                Sql_Mx_where.Append(" and djmx.[单据编号] >= '").Append(Txtdjbh1.Text.Replace("'", "''")) _
            .Append("' and djmx.单据编号 <='") _
            .Append(Txtdjbh2.Text.Replace("'", "''")).Append("'")
            End If
            If cmbck.Text <> "所有仓库" Then
                Sql_Mx_where.Append(" and dj.[仓库]='").Append(cmbck.Text.Replace("'", "''")).Append("'")
            End If

            If cmbywy.Text <> "" Then
                Sql_Mx_where.Append(" and dj.[业务员]='").Append(cmbywy.Text.Replace("'", "''")).Append("'")
            End If
            If cmbdjbz.Text <> "" Then
                Sql_Mx_where.Append(" and dj.[单据备注] like '%" + cmbdjbz.Text.Replace("'", "''") + "%'")
            End If
            If txthykh.Text <> "" Then
                Sql_Mx_where.Append(" and 会员卡号 = '" + txthykh.Text.Replace("'", "''") + "'")
            End If
            If cmbgh.Text <> "" Then
                Sql_Mx_where.Append(" and 工号 = '" + cmbgh.Text.Replace("'", "''") + "'")
            End If
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                Sql_Mx_where.Append(" and 门店名称 = '" + cmbStoreName.Text.Replace("'", "''") + "'")
            End If
            If cmbjqbh.Text <> "" Then
                Sql_Mx_where.Append(" and  机器编号 = '" + cmbjqbh.Text.Replace("'", "''") + "'")
            End If
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then
                Sql_Mx_where.Append(" and [结算方式] like '%" + cmbjsfs.Text.Replace("'", "''") + "%'")
            End If
            ' The returned fragment is appended straight after the existing conditions, so it has
            ' to begin with its own connector such as " and".
            Sql_SP_Where = UC_jefwsp.get_sql("djmx.折扣")
            If Sql_SP_Where <> "" Then
                Sql_Mx_where.Append(Sql_SP_Where)
            End If

            ' Voucher filter: with no name given, it keeps bills of the retail type that were paid
            ' by voucher in the date range. With a name, it joins the voucher table on card number
            ' = voucher number and filters by that name instead of by bill type.
            If chkdjj_name.Checked Then '如果要筛选代金券名称
                str如果数据库是ACCESS优化结构使用 = ""
                If txtdjj_name.Text = "" Then
                    str如果数据库是ACCESS优化结构使用 = "select 单据类型_单据编号 as 单据编号 from 出入金记录 where 结算方式='代金券' and 单据类型='" + YwDj_Type.Lsd + "'  " _
                     & "and [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                Else
                    str如果数据库是ACCESS优化结构使用 = "select 单据类型_单据编号 as 单据编号  from 出入金记录 crj left join 代金券 djj on crj.会员卡号=djj.券号码 " _
                     & "where djj.名称='" + txtdjj_name.Text.Replace("'", "''") + "'" _
                     & "and crj.结算方式='代金券' and  crj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                End If
                Sql_Mx_where.Append(" and  djmx.单据编号 in (" + str如果数据库是ACCESS优化结构使用 + ")")
            End If

            If cmbhdname.Text <> "" Or cmbhdtype.Text <> "" Then
                ' A chosen activity name overwrites the type box with the type looked up for that
                ' name. The type then decides whether the bill header or the detail row columns
                ' are filtered.
                If cmbhdname.Text <> "" Then cmbhdtype.Text = MyHD.Mdl_零售活动.Get_hdtype_from_hdmc((cmbhdname.Text))
                If cmbhdtype.Text = LSHD.MJJE Then  '满金额送礼
                    If cmbhdname.Text <> "" Then Sql_Mx_where.Append(" and dj.[活动名称] ='" + cmbhdname.Text.Replace("'", "''") + "'")
                    If cmbhdtype.Text <> "" Then Sql_Mx_where.Append(" and dj.[活动类型] ='" + cmbhdtype.Text.Replace("'", "''") + "'")
                Else  '否则是满件送礼
                    If cmbhdname.Text <> "" Then Sql_Mx_where.Append(" and djmx.活动名称 ='" + cmbhdname.Text.Replace("'", "''") + "'")
                    If cmbhdtype.Text <> "" Then Sql_Mx_where.Append(" and djmx.活动类型 ='" + cmbhdtype.Text.Replace("'", "''") + "'")
                End If
            End If
            If panjszt.Visible Then
                ' The arrears filter is added only when exactly one of the two boxes is checked.
                ' Both or neither leaves it out.
                If Not (chkjszt_jq.Checked And chkjszt_qk.Checked) Then
                    If chkjszt_jq.Checked Then Sql_Mx_where.Append(" and dj.[欠款]=false")
                    If chkjszt_qk.Checked Then Sql_Mx_where.Append(" and dj.[欠款]=true")
                End If
            End If

            If chkonly_disp_ycjs.Checked Then  '只显示异常结算的单据
                str这个单据不是异常结算 = "select 单据编号 from 异常结算单据 where 业务类型='" + YwDj_Type.Lsd + "'"
                Sql_Mx_where.Append(" and dj.单据编号 in (" + str这个单据不是异常结算 + ")")
            End If
            If chkzt_sale.Checked Then
                SqlStr = New StringBuilder
                ' The return columns are set to 0 here so that this SELECT lines up column by
                ' column with the returns SELECT in the UNION ALL.
                SqlStr.Append("select djmx.bkid,SUM(djmx.数量)  as 销售数量,SUM(djmx.金额) AS 销售金额,SUM(djmx.码洋) AS 销售码洋,0 as 退货数量,0 as 退货金额,0 as 退货码洋 ,sum(毛利金额) as 毛利金额 ")
                SqlStr.Append(Sql_Mx_where.ToString)
                SqlStr.Append(" and dj.[退货]='销售'")
                SqlStr.Append(" GROUP by [djmx].[bkid]  ")
                Sqllsd = SqlStr.ToString
            End If
            If chkzt_TH.Checked Then
                SqlStr = New StringBuilder
                ' Quantity, amount and list value are multiplied by -1 for return rows, while 毛利金额
                ' is summed as stored. The 小计 columns later subtract these return columns from the
                ' sales ones.
                SqlStr.Append("select djmx.bkid,0  as 销售数量,0 AS 销售金额,0 AS 销售码洋,SUM(djmx.数量*-1) as 退货数量,SUM(djmx.金额*-1) as 退货金额,SUM(djmx.码洋*-1) as 退货码洋 ,sum(毛利金额) as 毛利金额 ")
                SqlStr.Append(Sql_Mx_where.ToString)
                SqlStr.Append(" and dj.[退货]='退货'")
                SqlStr.Append(" GROUP by [djmx].[bkid]  ")
                SqlTh = SqlStr.ToString
            End If
            Sql2 = ""
            ' Each chosen part is wrapped in brackets and followed by " union all". For example,
            ' with both parts chosen this gives "(A) union all   (B) union all".
            If Sqllsd <> "" Then Sql2 = Sql2 & "   (" & Sqllsd & ") union all"
            If SqlTh <> "" Then Sql2 = Sql2 & "   (" & SqlTh & ") union all"

            ' With neither sales nor returns checked there is nothing to query. Exit Sub still
            ' passes through Finally, so the cursor and the prompt are reset.
            If Sql2 = "" Then
                MessageBox.Show("您还没有选择筛选条件!")
                Exit Sub
            End If
            ' Removes the trailing "union all" and leaves only the joiner between the two parts.
            Sql2 = Sql2.Substring(0, Sql2.Length - "union all".Length)
            ' On Access the union is selected from directly without an alias. Other databases get
            ' the union wrapped in brackets with the alias ppp for the derived table.
            Select Case LOC_Str_DbType
                Case "access"
                    Sql2 = "select  *  from " & Sql2
                Case Else
                    Sql2 = "select  *  from (" & Sql2 & ") ppp"
            End Select
            ' A second grouping by bkid merges a product's sales row and its returns row into a
            ' single row.
            Sql3 = "select bkid,sum(销售数量) as 销售数量,sum(销售金额) as 销售金额,sum(销售码洋) as 销售码洋,sum(退货数量) as 退货数量,sum(退货金额) as 退货金额,sum(退货码洋) as 退货码洋,sum(毛利金额) as 毛利金额 "
            Select Case LOC_Str_DbType
                Case "access"
                    Sql3 = Sql3 & " from (" & Sql2 & ") group by bkid"
                Case Else
                    Sql3 = Sql3 & " from (" & Sql2 & ") hhh group by hhh.bkid"
            End Select
            ' This joins the totals to bookinfo and derives the subtotals. For example, 10 sold
            ' and 3 in the returns column gives 小计数量 = 7.
            str3 = "select mx.bkid,bookinfo.[条形码],bookinfo.[品名],bookinfo.[类别],bookinfo.[单位],bookinfo.单价,mx.销售数量,mx.销售金额,mx.销售码洋,mx.退货数量,mx.退货金额,mx.退货码洋," _
            & "(mx.销售数量-mx.退货数量) as 小计数量,(mx.销售金额-mx.退货金额) as 小计金额,(mx.销售码洋-mx.退货码洋) as 小计码洋,mx.毛利金额,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,总进货数量  from (" & Sql3.ToString & ")  " _
            & " mx left join bookinfo on mx.bkid=bookinfo.bkid"

            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag Then
                        Find_Jh_where = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Find_Jh_where = Outform_in_Sqlstr
            End Select
            ' The product filter is applied to the bookinfo join, so it can refer to bookinfo
            ' columns.
            If Find_Jh_where <> "" Then
                str3 = str3 & " where (" & Find_Jh_where & ")"

            End If


            str4 = ""
            ' For a single warehouse, stock comes from book仓库. Because the warehouse test sits in
            ' the outer WHERE after the LEFT JOIN, products with no stock row for that warehouse
            ' are not listed.
            If cmbck.Text <> "所有仓库" And cmbck.Text <> "" Then
                str4 = "select bk.bkid,[条形码],[品名],[类别],[单位],单价,销售数量,销售金额,销售码洋,退货数量,退货金额,退货码洋,小计数量,小计金额,小计码洋,毛利金额,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,微商城分类,供应商,总进货数量 ,ck.数量 as 库存数 from (" & str3 & ") as bk left join  book仓库 as ck on bk.bkid=ck.bkid  where ck.仓库='" + cmbck.Text.Replace("'", "''") + "'"

            Else
                ' For a store, stock is the sum of 数量 over every warehouse whose 仓库信息 row names
                ' that store.
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    str2 = "select 名称 as 仓库 from 仓库信息 where 门店名称='" + cmbStoreName.Text.Replace("'", "''") + "'"
                    str2 = "select bkid,sum(数量) as 数量 from book仓库 where 仓库 in (" + str2 + ") group by bkid"
                    str4 = "select bk.bkid,[条形码],[品名],[类别],[单位],单价,销售数量,销售金额,销售码洋,退货数量,退货金额,退货码洋,小计数量,小计金额,小计码洋,毛利金额,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,微商城分类,供应商,总进货数量 ,ck.数量 as 库存数 from (" & str3 & ") as bk left join  (" + str2 + ") as ck  on bk.bkid=ck.bkid"
                Else
                    ' In any other case, bookinfo.数量 is spliced into str3's column list just
                    ' before its first "from". findi - 1 drops the space in front of "from", and
                    ' the inserted text ends with its own space.
                    Dim findi As Integer = str3.IndexOf("from")
                    str4 = str3.Substring(0, findi - 1) & ",bookinfo.数量 as 库存数 " & str3.Substring(findi, str3.Length - findi)
                End If
            End If
            str4 = str4 & " order by [品名]"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' RunSql returns the reader through SQL_query_djmx, and Finally closes it whether or
            ' not the steps below succeed.
            CNmain.RunSql(str4, SQL_query_djmx)
            ' The old binding is cleared before a new DataTable replaces it.
            DGV.DataSource = Nothing
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQL_query_djmx
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Hjrow_cols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            ' The order matters: the table is filled from the reader first, the sum row is then
            ' worked out from the filled rows, and only after that is the table pushed to the
            ' grid.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQL_query_djmx) Then SQL_query_djmx.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

End Class
