' Builds and runs a per-item sales summary over 零售明细表 joined to 零售总表 and shows it in DGV with a
' totals row. Find_sp_tj_20220721 adds the form's filters to a shared FROM/WHERE tail, sums sale
' and return rows in separate grouped queries, merges them per bkid and joins bookinfo for item
' details. Find_sp_tj_old does the same in one grouped query with plain totals. Both hand the
' reader to CLass_Dgv, then call Check_Qx on the filled grid. The display-mode radio handlers,
' Get_Tab_Dgv_Name and Check_Btn_Allow all key off which of the three Optdispmode buttons is
' checked. Option Compare Text makes every = test on strings here case-insensitive.
Option Compare Text

Partial Public Class frmqt_find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so a typed value stays inside its quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function Sql_Quote(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Runs as two branch queries joined by union all. The sale branch puts zeros in the return
    ''' columns and the return branch puts zeros in the sale columns. The outer sum per bkid then
    ''' gives one row per item holding both sides. Find_Type picks the extra item filter: "sql"
    ''' takes it from the pop-up search control, "outform_in_sqlstr" takes Outform_in_Sqlstr, and
    ''' any other value adds none.
    ''' </summary>
    Private Sub Find_sp_tj_20220721(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim HJ_Str_查询范围 As String = "品名"
        Dim Str_查询范围汇总项 As String = ""
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Dim SqlFrom As String = ""
        Dim Str_查询1 As String = ""
        Dim Str_查询2 As String = ""
        Dim SqlWhere As System.Text.StringBuilder
        ' These names must match the column aliases in the final SELECT; they name the columns the
        ' totals row adds up.
        Dim hjxx() As String = {"销售数量", "销售码洋", "销售金额", "退货数量", "退货码洋", "退货金额", "小计数量", "小计码洋", "小计金额", "毛利金额"}

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Str_money_dj_Table As String = ""
            Dim Str_money_djmx_Table As String = ""

            Str_money_dj_Table = "[零售总表]"
            Str_money_djmx_Table = "[零售明细表]"

            '查询销售
            SqlWhere = New System.Text.StringBuilder
            With SqlWhere
                .Append(" from  " & Str_money_djmx_Table & "  djmx left join " & Str_money_dj_Table & " dj on [djmx].[单据编号]=[dj].[单据编号]")
                '单据基本条件
                .Append(" where dj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
                '单据编号
                If Not Txtdjbh1.Text = "" And Txtdjbh2.Text = "" Then
                    .Append(" and djmx.[单据编号] like '%").Append(Sql_Quote(Txtdjbh1.Text)).Append("%'")
                End If
                If Txtdjbh1.Text = "" And Not Txtdjbh2.Text = "" Then
                    .Append(" and djmx.[单据编号] like '%").Append(Sql_Quote(Txtdjbh2.Text)).Append("%'")
                End If
                If Not Txtdjbh1.Text = "" And Not Txtdjbh2.Text = "" Then
                    .Append(" and djmx.[单据编号] >= '").Append(Sql_Quote(Txtdjbh1.Text)).Append("' and djmx.单据编号 <='").Append(Sql_Quote(Txtdjbh2.Text)).Append("'")
                End If
                '仓库
                If Not cmbck.Text = "所有仓库" Then
                    .Append(" and dj.[仓库]='").Append(Sql_Quote(cmbck.Text)).Append("'")
                End If
                '业务员
                If Not cmbywy.Text = "" Then
                    .Append(" and dj.[业务员]='").Append(Sql_Quote(cmbywy.Text)).Append("'")
                End If
                '备注
                If Not cmbdjbz.Text = "" Then
                    .Append(" and dj.[单据备注] like '%" & Sql_Quote(cmbdjbz.Text) & "%'")
                End If
                'VIP卡号
                If Not txthykh.Text = "" Then
                    .Append(" and 会员卡号 = '" & Sql_Quote(txthykh.Text) & "'")
                End If
                '工号
                If Not cmbgh.Text = "" Then
                    .Append(" and 工号 = '" & Sql_Quote(cmbgh.Text) & "'")
                End If
                '门店名称
                If Not cmbStoreName.Text = "" And Not cmbStoreName.Text = "所有门店" Then
                    .Append(" and 门店名称 = '" & Sql_Quote(cmbStoreName.Text) & "'")
                End If
                '机器编号
                If Not cmbjqbh.Text = "" Then
                    .Append(" and  机器编号 = '" & Sql_Quote(cmbjqbh.Text) & "'")
                End If
                '结算方式
                If Not cmbjsfs.Text = "" And Not cmbjsfs.Text = "所有结算方式" Then
                    .Append(" and [结算方式] like '%" & Sql_Quote(cmbjsfs.Text) & "%'")
                End If
                '代金券
                If chkdjj_name.Checked = True Then
                    Dim Djj_Sql As String = ""
                    ' With no voucher name, any 代金券 payment of this document type in the date
                    ' range qualifies. With a name, the payment's 会员卡号 is matched to a voucher 券号码
                    ' of that 名称.
                    If txtdjj_name.Text = "" Then
                        Djj_Sql = "select 单据类型_单据编号 as 单据编号 from 出入金记录 where 结算方式='代金券' and 单据类型='" & YwDj_Type.Lsd & "'  " &
                               "and [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    Else
                        Djj_Sql = "select 单据类型_单据编号 as 单据编号  from 出入金记录 crj left join 代金券 djj on crj.会员卡号=djj.券号码 where djj.名称='" & Sql_Quote(txtdjj_name.Text) & "'" &
                            "and crj.结算方式='代金券' and  crj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    End If
                    .Append(" and  djmx.单据编号 in (" & Djj_Sql & ")")
                End If
                '活动
                If cmbhdname.Text <> "" Or cmbhdtype.Text <> "" Then
                    ' Picking an activity name overwrites the type box with that activity's
                    ' looked-up type. The type test below therefore follows the name, not what the
                    ' user had typed.
                    If cmbhdname.Text <> "" Then
                        cmbhdtype.Text = MyHD.Mdl_零售活动.Get_hdtype_from_hdmc(cmbhdname.Text)
                    End If

                    ' Activities of type LSHD.MJJE are filtered on the header columns (dj); every
                    ' other type is filtered on the detail line columns (djmx).
                    If cmbhdtype.Text = LSHD.MJJE Then
                        If cmbhdname.Text <> "" Then
                            .Append(" and dj.[活动名称] ='" & Sql_Quote(cmbhdname.Text) & "'")
                        End If
                        If cmbhdtype.Text <> "" Then
                            .Append(" and dj.[活动类型] ='" & Sql_Quote(cmbhdtype.Text) & "'")
                        End If
                    Else
                        If cmbhdname.Text <> "" Then
                            .Append(" and djmx.活动名称 ='" & Sql_Quote(cmbhdname.Text) & "'")
                        End If
                        If cmbhdtype.Text <> "" Then
                            .Append(" and djmx.活动类型 ='" & Sql_Quote(cmbhdtype.Text) & "'")
                        End If
                    End If
                End If

                '结算状态
                If panjszt.Visible Then
                    ' If both boxes or neither box is checked, no filter is added, so every
                    ' document is shown. Only a single checked box narrows to dj.[欠款] false or
                    ' true.
                    If Not (chkjszt_jq.Checked And chkjszt_qk.Checked) Then
                        If chkjszt_jq.Checked = True Then
                            .Append(" and dj.[欠款]=false")
                        End If
                        If chkjszt_qk.Checked = True Then
                            .Append(" and dj.[欠款]=true")
                        End If
                    End If
                End If
                '仅看异常结算
                If chkonly_disp_ycjs.Checked Then
                    Dim ycjs_Sql As String
                    ycjs_Sql = "select 单据编号 from 异常结算单据 where 业务类型='" & YwDj_Type.Lsd & "'"
                    .Append(" and dj.单据编号 in (" & ycjs_Sql & ")")
                End If

                '查看方式
                '销售
                If chkzt_sale.Checked Then
                    ' Each branch copies SqlWhere's text before adding its own 退货 test and GROUP
                    ' BY, so the two branches differ only in those clauses and their select lists.
                    SqlStr = New System.Text.StringBuilder
                    SqlStr.Append("select djmx.bkid,SUM(djmx.数量)  as 销售数量,SUM(djmx.金额) AS 销售金额,SUM(djmx.码洋) AS 销售码洋,0 as 退货数量,0 as 退货金额,0 as 退货码洋 ,sum(毛利金额) as 毛利金额 ")
                    SqlStr.Append(SqlWhere.ToString)
                    SqlStr.Append(" and dj.[退货]='销售'")
                    SqlStr.Append(" GROUP by [djmx].[bkid]  ")
                    Str_查询1 = SqlStr.ToString
                End If
                If chkzt_TH.Checked Then
                    '退货
                    SqlStr = New System.Text.StringBuilder
                    ' Multiplying by -1 flips the sign of each return line. If a return line holds
                    ' 数量 -3, 退货数量 becomes 3, and an item with 10 sold then shows 小计数量 10 - 3 = 7.
                    SqlStr.Append("select djmx.bkid,0  as 销售数量,0 AS 销售金额,0 AS 销售码洋,SUM(djmx.数量*-1) as 退货数量,SUM(djmx.金额*-1) as 退货金额,SUM(djmx.码洋*-1) as 退货码洋 ,sum(毛利金额) as 毛利金额 ")
                    SqlStr.Append(SqlWhere.ToString)
                    SqlStr.Append(" and dj.[退货]='退货'")
                    SqlStr.Append(" GROUP by [djmx].[bkid]  ")
                    Str_查询2 = SqlStr.ToString
                End If

                ' Each chosen branch is added with a trailing " union all" so branches can be
                ' chained without tracking which one comes first.
                SqlFrom = ""
                '组合字符串
                If Not Str_查询1 = "" Then
                    SqlFrom = SqlFrom & "   (" & Str_查询1 & ") union all"
                End If
                If Not Str_查询2 = "" Then
                    SqlFrom = SqlFrom & "   (" & Str_查询2 & ") union all"
                End If

                '检查
                If SqlFrom = "" Then
                    MessageBox.Show("您还没有选择筛选条件!")
                    Exit Sub
                End If
                ' Cuts the last nine characters, the final "union all". For example, "   (Q1)
                ' union all   (Q2) union all" becomes "   (Q1) union all   (Q2) ".
                SqlFrom = SqlFrom.Substring(0, SqlFrom.Length - "union all".Length)

                '根据不同数据库获得查询数据字符串
                Select Case LOC_Str_DbType
                    Case "access"
                        ' The access branch selects straight from the union. Every other database
                        ' type wraps the union in parentheses with the alias ppp, and later the
                        ' sum with the alias hhh.
                        SqlFrom = "select  *  from " & SqlFrom
                    Case Else
                        SqlFrom = "select  *  from (" & SqlFrom & ") ppp"

                End Select

                Dim hj_sql As String
                ' Sums the merged union per bkid, so an item with both sales and returns collapses
                ' into a single row.
                hj_sql = "select bkid,sum(销售数量) as 销售数量,sum(销售金额) as 销售金额,sum(销售码洋) as 销售码洋,sum(退货数量) as 退货数量,sum(退货金额) as 退货金额,sum(退货码洋) as 退货码洋,sum(毛利金额) as 毛利金额 "
                Select Case LOC_Str_DbType
                    Case "access"
                        hj_sql = hj_sql & " from (" & SqlFrom & ") group by bkid"
                    Case Else
                        hj_sql = hj_sql & " from (" & SqlFrom & ") hhh group by hhh.bkid"
                End Select

                ' 小计 columns are sale minus return per item. bookinfo is left-joined, so a bkid
                ' with no bookinfo row still appears, with empty item fields.
                SqlFrom = "select mx.bkid,bookinfo.[条形码],bookinfo.[品名],bookinfo.[类别],bookinfo.[单位],bookinfo.单价,mx.销售数量,mx.销售金额,mx.销售码洋,mx.退货数量,mx.退货金额,mx.退货码洋,(mx.销售数量-mx.退货数量) as 小计数量,(mx.销售金额-mx.退货金额) as 小计金额,(mx.销售码洋-mx.退货码洋) as 小计码洋,mx.毛利金额,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商  from (" & hj_sql.ToString & ")   mx left join bookinfo on mx.bkid=bookinfo.bkid"
                Select Case Find_Type.ToLower
                    Case "sql"
                        ' The extra item filter from the pop-up search control is used only while
                        ' Find_SP_Window_FLag is set; otherwise the "sql" call adds no item
                        ' filter.
                        If Find_SP_Window_FLag Then '程序将查询窗体跳出来了
                            Str_查询范围汇总项 = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                        End If
                    Case "outform_in_sqlstr"
                        Str_查询范围汇总项 = Outform_in_Sqlstr
                End Select
                ' The extra filter is appended as the outer query's WHERE in parentheses, so it
                ' can refer to the bookinfo and mx columns of the final SELECT.
                If Not Str_查询范围汇总项 = "" Then
                    SqlFrom = SqlFrom & " where (" & Str_查询范围汇总项 & ")"
                End If
                SqlFrom = SqlFrom & " order by bookinfo.[品名]"

                Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                CNmain.RunSql(SqlFrom, Reader)

                ' The grid is detached from its old source before a fresh DataTable is built for
                ' the new result.
                DGV.DataSource = Nothing
                Dt = New DataTable

                ' All T_ properties are set before the three OC_ calls, which run in this order:
                ' fill the table from the reader, add the totals row, then bind it to DGV.
                CLass_Dgv.T_Dt = Dt
                CLass_Dgv.T_SQLreader = Reader
                CLass_Dgv.T_Dgv = DGV
                CLass_Dgv.T_Sumcol_Text = HJ_Str_查询范围
                CLass_Dgv.T_Sumcol_hjcols = hjxx
                CLass_Dgv.T_Add_NO = True
                CLass_Dgv.T_RowHeadersVisible = True
                ' The table name depends on the checked display mode, so it varies with
                ' Optdispmode_dj, _mx and _tj.
                CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
                CLass_Dgv.OC_SQLreader_fill_DT()
                CLass_Dgv.OC_DT_Add_SumRow()
                CLass_Dgv.OC_Dt_To_Dgv()

                ' Runs after the grid is bound, so the profit and stock column names it passes
                ' refer to columns that now exist.
                Check_Qx()
            End With
        Catch ex As Exception
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed only here, after the fill has read it, and also when an error
            ' or early exit leaves it unset or half-read.
            If Not IsNothing(Reader) Then Reader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one grouped query per bkid that sums 数量, 金额 and 码洋 over whichever sale and return
    ''' rows pass the filters. Sales and returns are never split into separate columns. The join,
    ''' filters, extra item filter and grid steps follow the same path as the split version above.
    ''' </summary>
    Private Sub Find_sp_tj_old(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim HJ_Str_查询范围 As String = "品名"
        ' Totals-row columns; these must match the aliases in the SELECT below.
        Dim hjxx() As String = {"数量", "金额", "码洋", "毛利金额"}
        Dim Str_查询范围汇总项 As String = ""
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Dim SqlFrom As String

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Str_money_dj_Table As String = ""
            Dim Str_money_djmx_Table As String = ""

            Str_money_dj_Table = "[零售总表]"
            Str_money_djmx_Table = "[零售明细表]"

            SqlStr = New System.Text.StringBuilder
            With SqlStr
                .Append("select djmx.bkid,SUM(djmx.数量) AS 数量,SUM(djmx.金额) AS 金额,SUM(djmx.码洋) AS 码洋 ,sum(毛利金额) as 毛利金额 ")
                .Append(" from  " & Str_money_djmx_Table & "  djmx left join " & Str_money_dj_Table & " dj on [djmx].[单据编号]=[dj].[单据编号]")
                '单据基本条件
                .Append(" where dj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
                '单据编号
                If Not Txtdjbh1.Text = "" And Txtdjbh2.Text = "" Then
                    .Append(" and djmx.[单据编号] like '%").Append(Sql_Quote(Txtdjbh1.Text)).Append("%'")
                End If
                If Txtdjbh1.Text = "" And Not Txtdjbh2.Text = "" Then
                    .Append(" and djmx.[单据编号] like '%").Append(Sql_Quote(Txtdjbh2.Text)).Append("%'")
                End If
                If Not Txtdjbh1.Text = "" And Not Txtdjbh2.Text = "" Then
                    .Append(" and djmx.[单据编号] >= '").Append(Sql_Quote(Txtdjbh1.Text)).Append("' and djmx.单据编号 <='").Append(Sql_Quote(Txtdjbh2.Text)).Append("'")
                End If
                '仓库
                If Not cmbck.Text = "所有仓库" Then
                    .Append(" and dj.[仓库]='").Append(Sql_Quote(cmbck.Text)).Append("'")
                End If
                '业务员
                If Not cmbywy.Text = "" Then
                    .Append(" and dj.[业务员]='").Append(Sql_Quote(cmbywy.Text)).Append("'")
                End If
                '备注
                If Not cmbdjbz.Text = "" Then
                    .Append(" and dj.[单据备注] like '%" & Sql_Quote(cmbdjbz.Text) & "%'")
                End If
                'VIP卡号
                If Not txthykh.Text = "" Then
                    .Append(" and 会员卡号 = '" & Sql_Quote(txthykh.Text) & "'")
                End If
                '工号
                If Not cmbgh.Text = "" Then
                    .Append(" and 工号 = '" & Sql_Quote(cmbgh.Text) & "'")
                End If
                '门店名称
                If Not cmbStoreName.Text = "" And Not cmbStoreName.Text = "所有门店" Then
                    .Append(" and 门店名称 = '" & Sql_Quote(cmbStoreName.Text) & "'")
                End If
                '机器编号
                If Not cmbjqbh.Text = "" Then
                    .Append(" and  机器编号 = '" & Sql_Quote(cmbjqbh.Text) & "'")
                End If

                '代金券
                If chkdjj_name.Checked = True Then
                    Dim Djj_Sql As String = ""
                    If txtdjj_name.Text = "" Then
                        Djj_Sql = "select 单据类型_单据编号 as 单据编号 from 出入金记录 where 结算方式='代金券' and 单据类型='" & YwDj_Type.Lsd & "'  " &
                               "and [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    Else
                        Djj_Sql = "select 单据类型_单据编号 as 单据编号  from 出入金记录 crj left join 代金券 djj on crj.会员卡号=djj.券号码 where djj.名称='" & Sql_Quote(txtdjj_name.Text) & "'" &
                            "and crj.结算方式='代金券' and  crj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    End If
                    .Append(" and  djmx.单据编号 in (" & Djj_Sql & ")")
                End If

                '活动
                If cmbhdname.Text <> "" Or cmbhdtype.Text <> "" Then
                    If cmbhdname.Text <> "" Then
                        cmbhdtype.Text = MyHD.Mdl_零售活动.Get_hdtype_from_hdmc(cmbhdname.Text)
                    End If

                    If cmbhdtype.Text = LSHD.MJJE Then
                        If cmbhdname.Text <> "" Then
                            .Append(" and dj.[活动名称] ='" & Sql_Quote(cmbhdname.Text) & "'")
                        End If
                        If cmbhdtype.Text <> "" Then
                            .Append(" and dj.[活动类型] ='" & Sql_Quote(cmbhdtype.Text) & "'")
                        End If
                    Else
                        If cmbhdname.Text <> "" Then
                            .Append(" and djmx.活动名称 ='" & Sql_Quote(cmbhdname.Text) & "'")
                        End If
                        If cmbhdtype.Text <> "" Then
                            .Append(" and djmx.活动类型 ='" & Sql_Quote(cmbhdtype.Text) & "'")
                        End If
                    End If
                End If

                '结算状态
                If panjszt.Visible Then
                    If Not (chkjszt_jq.Checked And chkjszt_qk.Checked) Then
                        If chkjszt_jq.Checked = True Then
                            .Append(" and dj.[欠款]=false")
                        End If
                        If chkjszt_qk.Checked = True Then
                            .Append(" and dj.[欠款]=true")
                        End If
                    End If
                End If

                '查看方式
                If Not (chkzt_sale.Checked And chkzt_TH.Checked) Then
                    If chkzt_sale.Checked Then
                        SqlStr.Append(" and dj.[退货]='销售'")
                    End If
                    If chkzt_TH.Checked Then
                        SqlStr.Append(" and dj.[退货]='退货'")
                    End If
                End If

                '仅看异常结算
                If chkonly_disp_ycjs.Checked Then
                    Dim sub_Sql As String
                    sub_Sql = "select 单据编号 from 异常结算单据 where 业务类型='" & YwDj_Type.Lsd & "'"
                    .Append(" and dj.单据编号 in (" & sub_Sql & ")")
                End If

                ' GROUP BY is appended last because every WHERE condition above must come before
                ' it in the statement.
                SqlStr.Append(" GROUP by [djmx].[bkid]  ")

                ' mx is the grouped subquery; bookinfo adds the item columns, and 其它属性1 and 其它属性2
                ' are shown under new aliases.
                SqlFrom = "select mx.bkid,bookinfo.[条形码],bookinfo.[品名],bookinfo.[类别],bookinfo.[单位],bookinfo.单价,mx.数量,mx.金额,mx.码洋,mx.毛利金额,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商  from (" & SqlStr.ToString & ")   mx left join bookinfo on mx.bkid=bookinfo.bkid"
                Select Case Find_Type.ToLower
                    Case "sql"
                        If Find_SP_Window_FLag Then '程序将查询窗体跳出来了
                            Str_查询范围汇总项 = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                        End If
                    Case "outform_in_sqlstr"
                        Str_查询范围汇总项 = Outform_in_Sqlstr
                End Select
                If Not Str_查询范围汇总项 = "" Then
                    SqlFrom = SqlFrom & " where (" & Str_查询范围汇总项 & ")"
                End If

                SqlFrom = SqlFrom & " order by bookinfo.[品名]"


                Prompt_Proc_Disp("软件正在处理，请稍等。。。")

                CNmain.RunSql(SqlFrom, Reader)

                DGV.DataSource = Nothing
                Dt = New DataTable

                CLass_Dgv.T_Dt = Dt
                CLass_Dgv.T_SQLreader = Reader
                CLass_Dgv.T_Dgv = DGV
                CLass_Dgv.T_Sumcol_Text = HJ_Str_查询范围
                CLass_Dgv.T_Sumcol_hjcols = hjxx
                CLass_Dgv.T_Add_NO = True
                CLass_Dgv.T_RowHeadersVisible = True
                CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
                CLass_Dgv.OC_SQLreader_fill_DT()
                CLass_Dgv.OC_DT_Add_SumRow()
                CLass_Dgv.OC_Dt_To_Dgv()

                Check_Qx()
            End With
        Catch ex As Exception
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(Reader) Then Reader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Passes the cost and profit column names and the 库存数 column name, with DGV, to Set_DGV_YgQx;
    ''' both summary methods call it after binding.
    ''' </summary>
    Private Sub Check_Qx()
        Dim hjxx_gl() As String = {"库存数"}
        Dim hjxx_cb() As String = {"合计毛利金额", "合计毛利率", "合计成本金额", "毛利金额", "毛利率", "成本金额"}
        MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, hjxx_cb, hjxx_gl)
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting or other header-click handling is delegated to CLass_Dgv using the clicked
        ' column index.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the grid settings dialog at the mouse pointer for the current grid key. It is disposed
    ''' explicitly because a form shown with ShowDialog is not disposed on close.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim Frm As frmDgvMenu
        Frm = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name)
        Frm.Left = MousePosition.X
        Frm.Top = MousePosition.Y
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub Optdispmode_dj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_dj.CheckedChanged
        ' CheckedChanged fires on both the button that turns off and the one that turns on. The
        ' Checked test keeps it to one query per switch, and the Visible test skips queries while
        ' the form is still hidden.
        If Me.Visible = True And Optdispmode_dj.Checked = True Then
            Find_sp("sql")
        End If
    End Sub
    Private Sub Optdispmode_mx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True And Optdispmode_mx.Checked = True Then
            Find_sp("sql")
        End If
    End Sub
    Private Sub Optdispmode_tj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = True And Optdispmode_tj.Checked = True Then
            Find_sp("sql")
        End If
    End Sub
    ''' <summary>
    ''' Gives a layout key per display mode. For example, a form named frmqt_find with grid DGV in
    ''' summary mode gives "frmqt_find.DGV.汇总". With no mode checked it returns an empty string.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        If Optdispmode_dj.Checked Then
            Return Me.Name & "." & DGV.Name & ".单据"
        ElseIf Optdispmode_mx.Checked Then
            Return Me.Name & "." & DGV.Name & ".明细"
        ElseIf Optdispmode_tj.Checked Then
            Return Me.Name & "." & DGV.Name & ".汇总"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Blocks an action while the summary mode is checked by showing a message and returning False;
    ''' every other mode returns True.
    ''' </summary>
    Private Function Check_Btn_Allow() As Boolean
        If Optdispmode_tj.Checked Then
            MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        Else
            Return True
        End If
    End Function
End Class
