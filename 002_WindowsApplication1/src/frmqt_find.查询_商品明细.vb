' Searches retail sale documents and shows their line items in a grid. The load handler fills the
' date pickers and filter lists. The Find button calls Find_sp, which first checks the filters and
' then runs a query for each checked display mode. Find_sp_mx turns every non-empty filter control
' into a SQL condition. It wraps that query in an outer query that joins product data, then hands
' the reader to CLass_Dgv, which builds the shared Dt, adds a totals row and binds DGV. Option
' Compare Text makes the string = and <> tests below case-insensitive.
Option Compare Text

#Region "Imports"

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyHD

#End Region

Partial Public Class frmqt_find
    Inherits System.Windows.Forms.Form

#Region "窗体载入"
    ''' <summary>
    ''' Sets the search window to the configured report start and end dates, then fills every filter
    ''' combo before the user can search.
    ''' </summary>
    Private Sub my_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()


        Fill_JSFS(cmbjsfs, "", True)

        Fill_Ck(cmbck, YwDj_Type.Lsd, True, True, True)

        Fill_Yggh(cmbgh)

        Fill_Yggh(cmbywy)

        Fill_Ywdjbz(cmbdjbz)

        ' 积分赠送 is added only when Check_CMB_samp_strval reports it absent, so the remark list
        ' never shows it twice.
        If Check_CMB_samp_strval(cmbdjbz, "积分赠送") = False Then
            cmbdjbz.Items.Add("积分赠送")
        End If

        Fill_All_HDname(cmbhdname)

        Fill_All_HDtype(cmbhdtype)

        ' 赠送商品 is appended after the fill calls, so it ends up last in both activity lists.
        cmbhdname.Items.Add("赠送商品")
        cmbhdtype.Items.Add("赠送商品")

        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        ' panjszt.Visible also controls whether Check_Start_Find_Condition checks the settlement
        ' boxes and whether Find_sp_mx filters on 欠款. Hiding the panel turns both off.
        If LOA_Int_HY_QK = 1 Then
            panjszt.Visible = True
            btnjsqkd.Visible = True
        Else
            panjszt.Visible = False
            btnjsqkd.Visible = False
        End If

        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_jqbh(cmbjqbh)
    End Sub
#End Region

#Region "BtnPrn_Click"
    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        ' Passes the grid, its table name, the title 零售单 and the two date texts, so the printout
        ' shows the period that was searched.
        Dim Frm = New frmprndgv(Me.DGV, Get_Tab_Dgv_Name, "零售单", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        ' The dialog opens only when the new form is still usable, and it is disposed after it
        ' closes.
        If Frm Is Nothing OrElse Frm.IsDisposed Then
            Exit Sub
        End If
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

#End Region

#Region "BtnFind_Click"
    Private Sub BtnFind_Click(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Find_sp("sql", "")

    End Sub
#End Region

#Region "执行查找"
    ''' <summary>
    ''' With Find_Type "sql", the product filter comes from the embedded search control. With
    ''' "outform_in_sqlstr", the caller supplies the condition text. Each display-mode option is
    ''' tested on its own, so every checked mode runs its query in this order: document, detail,
    ''' statistics.
    ''' </summary>
    Public Sub Find_sp(Find_Type As String, Optional Outform_in_Sqlstr As String = "")
        If Check_Start_Find_Condition() = False Then
            Exit Sub
        End If
        If Optdispmode_dj.Checked = True Then
            Find_sp_hz(Find_Type, Outform_in_Sqlstr)
        End If
        If Optdispmode_mx.Checked = True Then
            Find_sp_mx(Find_Type, Outform_in_Sqlstr)
        End If

        If Optdispmode_tj.Checked = True Then
            Find_sp_tj(Find_Type, Outform_in_Sqlstr)
        End If
    End Sub

    ''' <summary>
    ''' In detail and statistics modes the item discount range control is shown. In document mode
    ''' the document amount range control is shown. Find_sp_mx reads UC_jefwsp, so this must run
    ''' before the query is built.
    ''' </summary>
    Private Sub uc_jefw()
        If Optdispmode_mx.Checked Or Optdispmode_tj.Checked Then
            UC_jefwsp.ChkFind_je.Text = "折扣范围："
            UC_jefwsp.Visible = True
            UC_jefwdj.Visible = False
        Else
            UC_jefwdj.ChkFind_je.Text = "单据金额范围："
            UC_jefwdj.Visible = True
            UC_jefwsp.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Runs uc_jefw and then the filter checks. False stops Find_sp before any query runs.
    ''' </summary>
    Private Function Check_Start_Find_Condition() As Boolean
        uc_jefw()

        ' This check is needed because the later sale/return filter adds a condition only for a
        ' checked box. With both boxes unchecked, no condition would be added and every sale and
        ' return would be returned.
        If chkzt_sale.Checked = False And chkzt_TH.Checked = False Then
            MessageBox.Show("至少需要选择一个业务类型！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' The same reasoning applies to settlement status: with both boxes unchecked, the query
        ' would add no 欠款 condition.
        If panjszt.Visible Then
            If chkjszt_jq.Checked = False And chkjszt_qk.Checked = False Then
                MessageBox.Show("至少需要选择一个结算状态！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its '...' literal; for example, ab'c
    ''' becomes ab''c. Nothing is returned unchanged. % and _ are not touched, so in LIKE conditions
    ''' they still act as wildcards.
    ''' </summary>
    Private Shared Function Sql_Esc(s As String) As String
        If s Is Nothing Then Return s
        Return s.Replace("'", "''")
    End Function

#End Region

#Region "按明细合并名称"
    ''' <summary>
    ''' The inner query joins each detail row to its header in 零售总表 and applies the document-level
    ''' filters. The outer query joins bookinfo for product columns and stock. The product condition
    ''' is applied on the outer query, where the bookinfo columns can be referenced.
    ''' </summary>
    Private Sub Find_sp_mx(Find_Type As String, Optional Outform_in_Sqlstr As String = "")
        Dim Da_Is_can_add_sp As Boolean = False
        Dim sumcol As String = "品名"
        ' These columns are summed into the totals row, and its label goes in the 品名 column. Stock
        ' is not summed.
        Dim Str_Need_Add_Sum_col As String() = New String() {"数量", "金额", "码洋", "优惠金额", "提成金额", _
                                                              "成本金额", "毛利金额"}
        ' Holds the product condition. It stays empty when no product filter applies.
        Dim Str_View_Is_Sp As String = ""

        ' Declared outside Try so Finally can close it even if RunSql or the grid fill throws.
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Cursor = Cursors.WaitCursor
        Try

            Dim djtable As String = ""
            Dim modtable As String = ""

            djtable = "零售总表"
            modtable = "零售明细表"

            SqlStr = New System.Text.StringBuilder()
            ' djmx.id is selected so the outer ORDER BY can keep each document's lines in their
            ' stored order.
            SqlStr.Append("select ").Append("djmx.id,").Append("djmx.单据编号,").Append("dj.日期,").Append("dj.仓库,").Append("dj.退货,").Append("dj.会员卡号,").Append("dj.业务员,").Append("dj.工号,").Append("dj.门店名称,").Append("dj.机器编号,").Append("djmx.[bkid],").Append("djmx.数量,").Append("djmx.单价,").Append("djmx.折扣,").Append("djmx.折后单价,").Append("djmx.金额,").Append("djmx.码洋,").Append("djmx.优惠金额,").Append("djmx.提成点数,").Append("djmx.提成金额,").Append("djmx.成本单价,").Append("djmx.成本金额,").Append("djmx.毛利金额,").Append("djmx.毛利率,").Append("djmx.活动名称,").Append("djmx.活动类型,").Append("dj.欠款,").Append("dj.单据备注")
            SqlStr.Append(" from ").Append(modtable).Append(" djmx left join ").Append(djtable).Append(" dj on [djmx].[单据编号]=[dj].[单据编号]")
            ' BETWEEN includes both ends of the range chosen in the two date pickers.
            SqlStr.Append(" where dj.[日期] between ###").Append(DTPrq1.Value.ToString(OC_format_DateTime)).Append("### and ###").Append(DTPrq2.Value.ToString(OC_format_DateTime)).Append("###")

            ' If only one document-number box is filled, its text is matched anywhere in the
            ' number. If both are filled, numbers are compared as text from the first to the
            ' second, both ends included. For example, A001 to A010 keeps A005 but not A1.
            If Txtdjbh1.Text <> "" And Txtdjbh2.Text = "" Then
                SqlStr.Append(" and djmx.[单据编号] like '%").Append(Sql_Esc(Txtdjbh1.Text)).Append("%'")
            End If
            If Txtdjbh1.Text = "" And Txtdjbh2.Text <> "" Then
                SqlStr.Append(" and djmx.[单据编号] like '%").Append(Sql_Esc(Txtdjbh2.Text)).Append("%'")
            End If
            If Txtdjbh1.Text <> "" And Txtdjbh2.Text <> "" Then
                SqlStr.Append(" and djmx.[单据编号] >= '").Append(Sql_Esc(Txtdjbh1.Text)).Append("' and djmx.单据编号 <='").Append(Sql_Esc(Txtdjbh2.Text)).Append("'")
            End If


            ' The 所有仓库 entry means no warehouse condition.
            If cmbck.Text <> "所有仓库" Then
                SqlStr.Append(" and dj.[仓库]='").Append(Sql_Esc(cmbck.Text)).Append("'")
            End If

            If cmbywy.Text <> "" Then
                SqlStr.Append(" and dj.[业务员]='").Append(Sql_Esc(cmbywy.Text)).Append("'")
            End If

            If cmbdjbz.Text <> "" Then
                SqlStr.Append(" and dj.[单据备注] like '%" & Sql_Esc(cmbdjbz.Text) & "%'")
            End If

            If txthykh.Text <> "" Then
                SqlStr.Append(" and 会员卡号 = '" & Sql_Esc(txthykh.Text.ToString) & "'")
            End If

            If cmbgh.Text <> "" Then
                SqlStr.Append(" and 工号 = '" & Sql_Esc(cmbgh.Text.ToString) & "'")
            End If

            ' An empty store or 所有门店 means no store condition.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr.Append(" and 门店名称 = '" & Sql_Esc(cmbStoreName.Text.ToString) & "'")
            End If

            If cmbjqbh.Text <> "" Then
                SqlStr.Append(" and  机器编号 = '" & Sql_Esc(cmbjqbh.Text) & "'")
            End If

            ' The settlement method is matched as a substring, so choosing one method also matches
            ' stored values that contain it among other text.
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then
                SqlStr.Append(" and [结算方式] like '%" & Sql_Esc(cmbjsfs.Text) & "%'")
            End If


            ' The discount range control returns a ready-made condition fragment, which is
            ' appended as it is. An empty string means no discount limit.
            Dim TmpStr_sql As String = UC_jefwsp.get_sql("djmx.折扣")
            If TmpStr_sql <> "" Then
                SqlStr.Append(TmpStr_sql)
            End If

            ' Keeps only documents that have a voucher (代金券) payment record dated within the same
            ' window. With no voucher name, any voucher payment on a retail document counts. With
            ' a name, payment records are joined to 代金券 on 会员卡号 = 券号码 so the voucher's name can be
            ' matched.
            If chkdjj_name.Checked Then
                Dim str_CRJ_sql = ""
                If txtdjj_name.Text = "" Then
                    str_CRJ_sql = "select 单据类型_单据编号 as 单据编号 from 出入金记录 " & _
                    "where 结算方式='代金券' and 单据类型='" & YwDj_Type.Lsd & "'  "
                    str_CRJ_sql &= "and [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & _
                        "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                Else
                    str_CRJ_sql = "select 单据类型_单据编号 as 单据编号  from 出入金记录 crj left join 代金券 djj on crj.会员卡号=djj.券号码 " & _
                    "where djj.名称='" & Sql_Esc(txtdjj_name.Text) & "'"
                    str_CRJ_sql &= "and crj.结算方式='代金券' and  crj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & _
                        "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

                End If

                SqlStr.Append(" and  djmx.单据编号 in (" & str_CRJ_sql & ")")
            End If

            ' A 欠款 condition is added only when exactly one box is checked. With both checked,
            ' settled and unsettled documents are both returned.
            If panjszt.Visible Then
                If chkjszt_jq.Checked = False Or chkjszt_qk.Checked = False Then
                    If chkjszt_jq.Checked = True Then
                        SqlStr.Append(" and dj.[欠款]=false")
                    End If
                    If chkjszt_qk.Checked = True Then
                        SqlStr.Append(" and dj.[欠款]=true")
                    End If
                End If
            End If

            ' As with settlement status, only one checked box adds a condition; both checked means
            ' no 退货 filter.
            If chkzt_sale.Checked = False Or chkzt_TH.Checked = False Then
                If chkzt_sale.Checked = True Then
                    SqlStr.Append(" and dj.[退货]='销售'")
                End If
                If chkzt_TH.Checked = True Then
                    SqlStr.Append(" and dj.[退货]='退货'")
                End If
            End If


            ' When an activity name is given, its type is looked up and written back into
            ' cmbhdtype, so the name overrides any type the user picked. MJJE-type activities are
            ' matched on the document header (dj); all other types are matched on the item rows
            ' (djmx).
            If cmbhdname.Text <> "" Or cmbhdtype.Text <> "" Then
                If cmbhdname.Text <> "" Then

                    cmbhdtype.Text = Get_hdtype_from_hdmc(cmbhdname.Text)
                End If

                If cmbhdtype.Text = LSHD.MJJE Then
                    If cmbhdname.Text <> "" Then
                        SqlStr.Append(" and dj.[活动名称] ='" & Sql_Esc(cmbhdname.Text) & "'")
                    End If
                    If cmbhdtype.Text <> "" Then
                        SqlStr.Append(" and dj.[活动类型] ='" & Sql_Esc(cmbhdtype.Text) & "'")
                    End If
                Else
                    If cmbhdname.Text <> "" Then
                        SqlStr.Append(" and djmx.活动名称 ='" & Sql_Esc(cmbhdname.Text) & "'")
                    End If
                    If cmbhdtype.Text <> "" Then
                        SqlStr.Append(" and djmx.活动类型 ='" & Sql_Esc(cmbhdtype.Text) & "'")
                    End If
                End If

            End If


            ' Keeps only retail documents listed in 异常结算单据.
            If chkonly_disp_ycjs.Checked = True Then

                Dim sql = "select 单据编号 from 异常结算单据 where 业务类型='" & YwDj_Type.Lsd & "'"
                SqlStr.Append(" and dj.单据编号 in (" & sql & ")")
            End If



            ' The outer query reads the filtered rows as djmx and adds the barcode, name, category
            ' and unit from bookinfo. bookinfo.数量 becomes 库存数, the current stock, which is left
            ' out of the totals row.
            Dim sqlstr_dj As New System.Text.StringBuilder
            sqlstr_dj.Append("select ").Append("djmx.单据编号,").Append("djmx.日期,").Append("djmx.仓库,").Append("djmx.退货,").Append("djmx.会员卡号,").Append("djmx.业务员,").Append("djmx.工号,").Append("djmx.门店名称,").Append("djmx.机器编号,").Append("djmx.[bkid],").Append("bookinfo.[条形码],").Append("bookinfo.[品名],").Append("bookinfo.[类别],").Append("bookinfo.[单位],").Append("djmx.数量,").Append("djmx.单价,").Append("djmx.折扣,").Append("djmx.折后单价,").Append("djmx.金额,").Append("djmx.码洋,").Append("djmx.优惠金额,").Append("djmx.提成点数,").Append("djmx.提成金额,").Append("djmx.成本单价,").Append("djmx.成本金额,").Append("djmx.毛利金额,").Append("djmx.毛利率,").Append("djmx.活动名称,").Append("djmx.活动类型,").Append("djmx.欠款,").Append("djmx.单据备注,").Append("bookinfo.数量 as 库存数")
            sqlstr_dj.Append(" from (" & SqlStr.ToString & ") as djmx left join bookinfo on djmx.bkid=bookinfo.bkid")


            ' Find_Type is lower-cased, so the match ignores case. Any other value leaves
            ' Str_View_Is_Sp empty, which means no product filter. In "sql" mode, the search
            ' control is used only when Find_SP_Window_FLag is set.
            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag Then
                        Str_View_Is_Sp = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Str_View_Is_Sp = Outform_in_Sqlstr
            End Select

            ' The parentheses keep any OR inside the supplied condition from mixing with other
            ' conditions.
            If Str_View_Is_Sp <> "" Then
                Da_Is_can_add_sp = True
                sqlstr_dj.Append(" where (" & Str_View_Is_Sp & ")")
            End If

            ' Sorting by document number and then id keeps each document's lines together and in
            ' entry order.
            sqlstr_dj.Append(" order by [djmx].[单据编号],[djmx].[id] ")

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(sqlstr_dj.ToString, SQLreader)

            ' A new table is created for each search, and the grid is unbound before CLass_Dgv
            ' rebinds it.
            Dt = New DataTable()
            DGV.DataSource = Nothing

            ' CLass_Dgv is configured through its T_ properties before the OC_ calls. Those calls
            ' must run in order: fill Dt from the open reader, append the totals row labelled in
            ' 品名, then bind Dt to DGV.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = sumcol
            CLass_Dgv.T_Sumcol_hjcols = Str_Need_Add_Sum_col
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            ' Passes 退货, the value stored in the 退货 column for return documents, so those rows get
            ' their own colour.
            CLass_Dgv.Set_Dgv_djzt_ThDJ_Color("退货")

            Check_Qx()

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown. Finally closes the reader, restores
            ' the cursor and closes the progress prompt on every path.
            MsgBox("查找零售单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then
                SQLreader.Close()
            End If
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' A detail query with a different layout. bookinfo is joined inside the subquery, so the
    ''' product condition filters item rows before the header join and date filters. This variant
    ''' applies no settlement-method, discount-range or voucher filters, and it returns no stock or
    ''' remark column.
    ''' </summary>
    Private Sub Find_sp_mxold(Find_Type As String, Optional Outform_in_Sqlstr As String = "")
        Dim Da_Is_can_add_sp As Boolean = False
        Dim sumcol As String = "品名"
        Dim Str_Need_Add_Sum_col As String() = New String() {"数量", "金额", "码洋", "优惠金额", "提成金额", _
                                                              "成本金额", "毛利金额"}
        Dim Str_View_Is_Sp As String = ""

        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Cursor = Cursors.WaitCursor
        Try

            Dim djtable As String = ""
            Dim modtable As String = ""

            djtable = "零售总表"
            modtable = "零售明细表"
            Dim sqltable As String

            ' The subquery also pulls further book attributes, renaming two of them to 微商城分类 and
            ' 供应商. The outer select uses only the barcode, name, category and unit.
            sqltable = "select [mx].*,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[单位],[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 from " & _
                modtable & " mx left join bookinfo on mx.bkid=bookinfo.bkid"
            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag Then
                        Str_View_Is_Sp = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Str_View_Is_Sp = Outform_in_Sqlstr
            End Select

            ' Here the product condition can use any bookinfo column, because the join happens
            ' inside sqltable.
            If Str_View_Is_Sp <> "" Then
                Da_Is_can_add_sp = True
                sqltable = sqltable & " where (" & Str_View_Is_Sp & ")"
            End If

            SqlStr = New System.Text.StringBuilder()
            SqlStr.Append("select ").Append("djmx.单据编号,").Append("dj.日期,").Append("dj.仓库,").Append("dj.退货,").Append("dj.会员卡号,").Append("dj.业务员,").Append("dj.工号,").Append("dj.门店名称,").Append("dj.机器编号,").Append("djmx.[bkid],").Append("djmx.[条形码],").Append("djmx.[品名],").Append("djmx.[类别],").Append("djmx.[单位],").Append("djmx.数量,").Append("djmx.单价,").Append("djmx.折扣,").Append("djmx.折后单价,").Append("djmx.金额,").Append("djmx.码洋,").Append("djmx.优惠金额,").Append("djmx.提成点数,").Append("djmx.提成金额,").Append("djmx.成本单价,").Append("djmx.成本金额,").Append("djmx.毛利金额,").Append("djmx.毛利率,").Append("djmx.活动名称,").Append("djmx.活动类型,").Append("dj.欠款")
            ' Joins the product-filtered item rows to their headers so the header filters below
            ' can apply.
            SqlStr.Append(" from (").Append(sqltable).Append(") djmx left join ").Append(djtable).Append(" dj on [djmx].[单据编号]=[dj].[单据编号]")
            SqlStr.Append(" where dj.[日期] between ###").Append(DTPrq1.Value.ToString(OC_format_DateTime)).Append("### and ###").Append(DTPrq2.Value.ToString(OC_format_DateTime)).Append("###")

            If Txtdjbh1.Text <> "" And Txtdjbh2.Text = "" Then
                SqlStr.Append(" and djmx.[单据编号] like '%").Append(Sql_Esc(Txtdjbh1.Text)).Append("%'")
            End If
            If Txtdjbh1.Text = "" And Txtdjbh2.Text <> "" Then
                SqlStr.Append(" and djmx.[单据编号] like '%").Append(Sql_Esc(Txtdjbh2.Text)).Append("%'")
            End If
            If Txtdjbh1.Text <> "" And Txtdjbh2.Text <> "" Then
                SqlStr.Append(" and djmx.[单据编号] >= '").Append(Sql_Esc(Txtdjbh1.Text)).Append("' and djmx.单据编号 <='").Append(Sql_Esc(Txtdjbh2.Text)).Append("'")
            End If


            If cmbck.Text <> "所有仓库" Then
                SqlStr.Append(" and dj.[仓库]='").Append(Sql_Esc(cmbck.Text)).Append("'")
            End If

            If cmbywy.Text <> "" Then
                SqlStr.Append(" and dj.[业务员]='").Append(Sql_Esc(cmbywy.Text)).Append("'")
            End If

            If cmbdjbz.Text <> "" Then
                SqlStr.Append(" and dj.[单据备注] like '%" & Sql_Esc(cmbdjbz.Text) & "%'")
            End If

            If txthykh.Text <> "" Then
                SqlStr.Append(" and 会员卡号 = '" & Sql_Esc(txthykh.Text.ToString) & "'")
            End If

            If cmbgh.Text <> "" Then
                SqlStr.Append(" and 工号 = '" & Sql_Esc(cmbgh.Text.ToString) & "'")
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr.Append(" and 门店名称 = '" & Sql_Esc(cmbStoreName.Text.ToString) & "'")
            End If

            If cmbjqbh.Text <> "" Then
                SqlStr.Append(" and  机器编号 = '" & Sql_Esc(cmbjqbh.Text) & "'")
            End If


            If panjszt.Visible Then
                If chkjszt_jq.Checked = False Or chkjszt_qk.Checked = False Then
                    If chkjszt_jq.Checked = True Then
                        SqlStr.Append(" and dj.[欠款]=false")
                    End If
                    If chkjszt_qk.Checked = True Then
                        SqlStr.Append(" and dj.[欠款]=true")
                    End If
                End If
            End If

            If chkzt_sale.Checked = False Or chkzt_TH.Checked = False Then
                If chkzt_sale.Checked = True Then
                    SqlStr.Append(" and dj.[退货]='销售'")
                End If
                If chkzt_TH.Checked = True Then
                    SqlStr.Append(" and dj.[退货]='退货'")
                End If
            End If


            If cmbhdname.Text <> "" Or cmbhdtype.Text <> "" Then
                If cmbhdname.Text <> "" Then

                    cmbhdtype.Text = Get_hdtype_from_hdmc(cmbhdname.Text)
                End If

                If cmbhdtype.Text = LSHD.MJJE Then
                    If cmbhdname.Text <> "" Then
                        SqlStr.Append(" and dj.[活动名称] ='" & Sql_Esc(cmbhdname.Text) & "'")
                    End If
                    If cmbhdtype.Text <> "" Then
                        SqlStr.Append(" and dj.[活动类型] ='" & Sql_Esc(cmbhdtype.Text) & "'")
                    End If
                Else
                    If cmbhdname.Text <> "" Then
                        SqlStr.Append(" and djmx.活动名称 ='" & Sql_Esc(cmbhdname.Text) & "'")
                    End If
                    If cmbhdtype.Text <> "" Then
                        SqlStr.Append(" and djmx.活动类型 ='" & Sql_Esc(cmbhdtype.Text) & "'")
                    End If
                End If

            End If


            If chkonly_disp_ycjs.Checked = True Then

                Dim sql = "select 单据编号 from 异常结算单据 where 业务类型='" & YwDj_Type.Lsd & "'"
                SqlStr.Append(" and dj.单据编号 in (" & sql & ")")
            End If


            ' With no outer wrapping query, the sort is added directly to the filtered query.
            SqlStr.Append(" order by [djmx].[单据编号],[djmx].[id] ")

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            ' Loads the grid with the same CLass_Dgv sequence and totals columns as Find_sp_mx.
            Dt = New DataTable()
            DGV.DataSource = Nothing

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = sumcol
            CLass_Dgv.T_Sumcol_hjcols = Str_Need_Add_Sum_col
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            CLass_Dgv.Set_Dgv_djzt_ThDJ_Color("退货")

            Check_Qx()

        Catch ex As Exception
            MsgBox("查找零售单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then
                SQLreader.Close()
            End If
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
#End Region

End Class
