' Loads products into the selection grid and lets the user view, add, pick or delete them. Find_sp
' builds a SELECT on bookinfo. It can join stock totals per warehouse and wrap the query with the
' store price table. It then adds the filter chosen by Find_Type and the configured sort, runs it
' through CNmain and passes the reader to CLass_Dgv to fill Dt and bind DGV. Check_Qx then hides
' columns by permission. The pick handlers fill the parallel arrays Select_SP_2, Select_SP_txm2
' and Select_SP_spmc2 and set DialogResult to OK, so the caller reads them after the dialog
' closes.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Partial Public Class frmDoc_Find
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the product query in the shared SqlStr in three stages (column list and source,
    ''' filter, sort), runs it, and shows the result in DGV. A failure is shown in a message box and
    ''' ends the call; it is not rethrown.
    ''' </summary>
    Public Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '说明：
        'Find_Type=SQl，获取商品为sql语句方式，
        'Find_Type=treeview_tv1时，获取商品为指定类别
        'Find_Type=OutForm_in_Sqlstr，直接使用输入的查询语句
        'Outform_in_Sqlstr：查询语句
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim Str_Ck As String
        ' Records whether SqlStr already holds a WHERE, so each later filter is joined with " and
        ' " instead of " where ".
        Dim Pan_WhereSql As Boolean
        Dim SqlStr_where, SqlStr_in As String
        Dim SqlRd As OleDb.OleDbDataReader
        Dim Cangku_Str As String
        Dim Sql_Book_cangku As String
        Dim sub_Sqlstr_Field_Name_in As String

        ' Disp_zk_to_dj_flag is reset only when the grid will be replaced; in keep-grid mode it
        ' keeps its value.
        If Not Me.ChkNo_Clear_Dgv.Checked Then
            Disp_zk_to_dj_flag = False
        End If

        Set_Btnpan_find_Text()

        Pan_WhereSql = False

        SqlStr_in = ""
        SqlStr = New System.Text.StringBuilder()
        ' Str_Ck is either the literal "所有仓库" or a warehouse list that is pasted unchanged inside
        ' IN (...). An empty result stops the search before any SQL runs.
        Str_Ck = Me.UC_Select_Ck1.Get_Select_Ck_To_Str
        If Str_Ck = "" Then
            MessageBox.Show("请先选择一个仓库！")
            Exit Sub
        End If

        ' Plain branch, used when store pricing is off or no single store is chosen. It still
        ' emits 门店_零售折扣, 门店_会员折扣 and a constant false 门店_有效, so the row loop after loading finds
        ' the same columns as in the store branch and changes nothing.
        If LOA_Int_FDJG_Use = 0 Or CmbStoreName.Text = "所有门店" Or CmbStoreName.Text = "" Then
            If Str_Ck = "所有仓库" Then
                ' For all warehouses, stock is the 数量 column on bookinfo itself, aliased to 库存数.
                SqlStr.Append("select [bkid],[条形码],[品名],[类别],[单位],[单价],[数量] as [库存数],[其它属性2] as 供应商,总销售数量,总进货数量")
                SqlStr.Append(",[零售折扣],[零售折扣] as 门店_零售折扣,false as 门店_有效,[最低零售折扣],[会员折扣],[会员折扣] as 门店_会员折扣,[批发折扣1]")
                ' Columns marked 详细模式 appear only in detailed mode, so later code that touches
                ' them must check that they exist.
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[批发折扣2],[批发折扣3],[批发折扣4],[最低批发折扣]")
                SqlStr.Append(",[进货折扣],[最后进货价],[成本单价],[出版社], 退货日期")
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[库存下限],[提成点数],[套装书],[期刊],[库存提醒],[积分商品]")
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[建档时间],[最后变更时间],[最后进货时间],[最后销售时间]")
                SqlStr.Append(",[版次]")
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[著作],[译者],[开本],[装帧],[读者对象],[页数],[其它属性1] as 微商城分类,[商品简介],[图片路径]  ")
                SqlStr.Append(",[拼音编号],[停用]")
                SqlStr.Append(" from [bookinfo] ")
            Else
                SqlStr.Append("select bookinfo.bkid,[条形码],[品名],[类别],[单位],[单价],book仓库.[数量] as [库存数],[其它属性2] as 供应商,总销售数量,总进货数量")
                SqlStr.Append(",[零售折扣],[零售折扣] as 门店_零售折扣,false as 门店_有效,[最低零售折扣],[会员折扣],[会员折扣] as 门店_会员折扣,[批发折扣1]")
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[批发折扣2],[批发折扣3],[批发折扣4],[最低批发折扣]")
                SqlStr.Append(",[进货折扣],[最后进货价],[成本单价],[出版社], 退货日期")
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[库存下限],[提成点数],[套装书],[期刊],[库存提醒],[积分商品]")
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[建档时间],[最后变更时间],[最后进货时间],[最后销售时间]")
                SqlStr.Append(",[版次]")
                If cmbdisp_mode.Text = "详细模式" Then SqlStr.Append(",[著作],[译者],[开本],装帧,读者对象,页数,[其它属性1] as 微商城分类 ,[商品简介],[图片路径] ")
                SqlStr.Append(",[拼音编号],[停用]")
                Sql_Book_cangku = ""
                ' For selected warehouses, stock is summed per bkid over those warehouses. The
                ' left join keeps products with no stock row, and their 库存数 is null.
                Sql_Book_cangku = "select bkid,sum(数量) as 数量 from book仓库 where 仓库 in (" & Str_Ck & ") group by bkid"
                SqlStr.Append(" from [bookinfo] left join (" & Sql_Book_cangku & ")   book仓库 on bookinfo.bkid=book仓库.bkid  ")
            End If
            Pan_WhereSql = False
        Else
            '分店，且非所有门店

            If Str_Ck = "所有仓库" Then

                ' The inner query of the store branch selects the full column set whatever the
                ' display mode, because the outer query below picks columns from it by name.
                SqlStr.Append("select [bkid],[条形码],[品名],[类别],[单位],[单价],[数量] as [库存数],[其它属性2] as 供应商,总销售数量,总进货数量,  [库存下限],[零售折扣]")
                SqlStr.Append(",[最低零售折扣] , [会员折扣],[批发折扣1],[批发折扣2],[批发折扣3],[批发折扣4],[最低批发折扣],[进货折扣],[最后进货价],  [成本单价],[提成点数] ,[套装书],[期刊],[库存提醒],[积分商品]")
                SqlStr.Append(",[建档时间],[最后变更时间],[最后进货时间],[最后销售时间]")
                SqlStr.Append(", 退货日期,[出版社],[版次],[著作],[译者],[开本],装帧,读者对象,页数,[其它属性1] as 微商城分类, [商品简介],[图片路径],[停用]  ")
                SqlStr.Append(",[拼音编号],删除")
                SqlStr.Append(" from [bookinfo] ")
            Else
                SqlStr.Append("select bookinfo.bkid,[条形码],[品名],[类别],[单位],[单价],book仓库.[数量] as [库存数],[其它属性2] as [供应商],总销售数量,总进货数量,  [库存下限],[零售折扣]")
                SqlStr.Append(",[最低零售折扣] , [会员折扣],[批发折扣1],[批发折扣2],[批发折扣3],[批发折扣4],[最低批发折扣],[进货折扣],[最后进货价],  [成本单价],[提成点数] ,[套装书],[期刊],[库存提醒],[积分商品]")
                SqlStr.Append(",[建档时间],[最后变更时间],[最后进货时间],[最后销售时间]")
                SqlStr.Append(", 退货日期,[出版社],[版次],[著作],[译者],[开本],装帧,读者对象,页数,[其它属性1] as 微商城分类, [商品简介],[图片路径],[停用]  ")
                SqlStr.Append(",[拼音编号],删除")
                sub_Sqlstr_Field_Name_in = ""
                sub_Sqlstr_Field_Name_in = "select bkid,sum(数量) as 数量 from book仓库 where 仓库 in (" & Str_Ck & ") group by bkid"
                SqlStr.Append(" from [bookinfo] left join (" & sub_Sqlstr_Field_Name_in & ") as book仓库 on bookinfo.bkid=book仓库.bkid  ")
            End If

            '联合ckjg
            Dim SqlStrNew As New System.Text.StringBuilder

            ' The outer query reads the inner one as a derived table named bookinfo, so the later
            ' [bookinfo].[...] filters and sort keys resolve against it. The 门店_ columns come from
            ' the store price table ckjg.
            SqlStrNew.Append("select bookinfo.bkid,[条形码],[品名],[类别],[单位],[单价],[库存数], 供应商")

            SqlStrNew.Append(",bookinfo.零售折扣,ckjg.[零售折扣] as 门店_零售折扣,ckjg.有效 as 门店_有效,[最低零售折扣],bookinfo.会员折扣,ckjg.[会员折扣] as 门店_会员折扣  ,[批发折扣1]")
            If cmbdisp_mode.Text = "详细模式" Then SqlStrNew.Append(",[批发折扣2],[批发折扣3],[批发折扣4],[最低批发折扣]")
            SqlStrNew.Append(",[进货折扣],[最后进货价],[成本单价],[出版社] ,退货日期")
            If cmbdisp_mode.Text = "详细模式" Then SqlStrNew.Append(",[库存下限]")
            If cmbdisp_mode.Text = "详细模式" Then SqlStrNew.Append(",[提成点数],[套装书],[期刊],[库存提醒],[积分商品],[建档时间],[最后变更时间],[最后进货时间],[最后销售时间],总销售数量,总进货数量")
            If cmbdisp_mode.Text = "详细模式" Then SqlStrNew.Append(",[版次]")
            If cmbdisp_mode.Text = "详细模式" Then SqlStrNew.Append(",[著作],[译者],[开本],装帧,读者对象,页数,微商城分类 ,[商品简介],[图片路径]  ")

            SqlStrNew.Append(",[拼音编号],[停用]")
            ' The store name is quoted by doubling single quotes. This query already ends in a
            ' WHERE, so Pan_WhereSql is set to True.
            SqlStrNew.Append(" from (" & SqlStr.ToString & ") as  bookinfo " & " left join 分店价格表 ckjg on bookinfo.bkid=ckjg.bkid where 门店名称='" & Replace(CmbStoreName.Text, "'", "''") & "'")

            SqlStr = SqlStrNew
            Pan_WhereSql = True
        End If


        ' Find_Type is compared in lower case, so "SQL" and "sql" behave alike. Any value other
        ' than the first two falls to the category tree filter.
        Select Case Find_Type.ToLower
            Case "sql" '获取商品为sql语句方式
                ' The window's conditions are wrapped below as a bkid IN subquery on the base
                ' bookinfo table, so their column names refer to the real table even when the
                ' outer query is a derived one.
                SqlStr_where = Me.UC_find_windows_sp1.Get_SQLstr(CmbStoreName.Text, Str_Ck)  '获取根据 窗口选择的筛选条件
                ' While the state panel is hidden, discontinued products are excluded.
                If Not UC_find_windows_sp1.Pan_state.Visible Then
                    SqlStr_where = SqlStr_where & " and [bookinfo].[停用] = false"
                End If
                If SqlStr_where = "" Then
                Else
                    SqlStr_where = "select bkid from bookinfo where " & SqlStr_where '获取符合条件的bkid
                    '将筛选条件串放人SqlStr中
                    SqlStr.Append(IIf(Pan_WhereSql, " and ", " where ") & "[bookinfo].[bkid] in (" & SqlStr_where & ")")
                    Pan_WhereSql = True
                End If
            Case "outform_in_sqlstr" '使用Outform_in_Sqlstr串为筛选条件
                ' The caller's condition is appended verbatim, so it must use column references
                ' that are valid in the final outer query.
                SqlStr_in = Outform_in_Sqlstr
                If SqlStr_in <> "" Then
                    SqlStr.Append(IIf(Pan_WhereSql, " and ", " where ") & SqlStr_in)
                    Pan_WhereSql = True
                End If
            Case Else 'treeview_tv1   表示使用treeview1中的筛选条件(包括商品类别中的所有子节点)，调用函数状态封装类
                If Me.TVLB.SelectedNode Is Nothing Then
                    SqlStr_in = ""
                Else
                    ' With a selected node, products are limited to the categories returned by
                    ' OC_Get_lb_Son and to those not discontinued. With no selected node there is
                    ' no filter at all, and discontinued products are included.
                    SqlStr_in = " [bookinfo].[类别] in (" & OC_Get_lb_Son(Me.TVLB.SelectedNode.Text, Me.Item_Type) & ")"
                    SqlStr_in = SqlStr_in & " and [bookinfo].[停用] = false"
                End If
                If SqlStr_in <> "" Then
                    SqlStr.Append(IIf(Pan_WhereSql, " and ", " where ") & SqlStr_in)
                    Pan_WhereSql = True
                End If

        End Select

        '进行排序
        Cangku_Str = ""
        ' Picks the stock expression that exists in the final query. The plain branch uses
        ' book仓库.[数量] when the stock join is present and [数量] when it is not; the store branch
        ' uses the outer alias [库存数].
        If LOA_Int_FDJG_Use = 0 Or CmbStoreName.Text = "所有门店" Or CmbStoreName.Text = "" Then
            Cangku_Str = "[数量]"
            If Str_Ck <> "所有仓库" Then
                Cangku_Str = "book仓库." & Cangku_Str
            End If
        Else
            Cangku_Str = "[库存数]"
        End If
        ' With both sort keys set, one ORDER BY lists both, and the direction applies to each.
        ' Example: main 品名, secondary 库存数, direction 从大到小, one warehouse gives " order by
        ' [bookinfo].[品名]  desc , book仓库.[数量]  desc".
        If (LOC_Str_default_DOC_FIND_Sort_Main <> "") And (LOC_Str_default_DOC_FIND_Sort_Sec <> "") Then
            Select Case LOC_Str_default_DOC_FIND_Sort_Main
                Case "库存数"
                    SqlStr.Append(" order by " & Cangku_Str & " ")
                Case Else
                    SqlStr.Append(" order by [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Main & "] ")
            End Select

            If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SqlStr.Append(" desc")

            Select Case LOC_Str_default_DOC_FIND_Sort_Sec
                Case "库存数"
                    SqlStr.Append(" , " & Cangku_Str & " ")
                Case Else
                    SqlStr.Append(" , [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Sec & "] ")
            End Select
            If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SqlStr.Append(" desc")
        Else
            ' Here at most one key is non-empty, so at most one ORDER BY clause is appended.
            If LOC_Str_default_DOC_FIND_Sort_Main <> "" Then
                Select Case LOC_Str_default_DOC_FIND_Sort_Main
                    Case "库存数"
                        SqlStr.Append(" order by " & Cangku_Str & " ")
                    Case Else
                        SqlStr.Append(" order by [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Main & "] ")
                End Select


                If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SqlStr.Append(" desc")
            End If
            If LOC_Str_default_DOC_FIND_Sort_Sec <> "" Then
                Select Case LOC_Str_default_DOC_FIND_Sort_Sec
                    Case "库存数"
                        SqlStr.Append(" order by " & Cangku_Str & " ")
                    Case Else
                        SqlStr.Append(" order by [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Sec & "] ")
                End Select


                If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SqlStr.Append(" desc")
            End If
        End If

        ' Cleared so that Finally closes the reader only if RunSql actually produced one.
        SqlRd = Nothing
        Me.Cursor = Cursors.WaitCursor
        ' The query runs with only the first ",[拼音编号]" removed. In the plain branch that is the
        ' column in the select list. In the store branch it is the outer select's copy, while the
        ' derived table keeps its own.
        Try
            '获取SQL语句完毕
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    ' The progress prompt is skipped for calls that pass their own SQL. DoEvents
                    ' lets the prompt paint before the blocking query starts.
                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    Application.DoEvents()
            End Select

            '执行SQL命令
            CNmain.RunSql(Replace(SqlStr.ToString(), ",[拼音编号]", "", 1, 1), SqlRd)


            '-----------------------------------
            If Check_DGV_ColName_Exist_Flag(Me.DGV, "库位") Then
                ' Removes a 库位 column left by an earlier display, so the rebuilt grid does not
                ' keep it.
                DGV.Columns.Remove("库位")
            End If

            Dim Dt_Temp As New DataTable

            ' A new Dt is created on every search; the previous rows are reached only through
            ' DGV.DataSource in the keep-grid merge below.
            Me.Dt = New DataTable
            CLass_Dgv.T_Dt = Me.Dt
            CLass_Dgv.T_SQLreader = SqlRd

            CLass_Dgv.OC_SQLreader_fill_DT()
            '将所有的列设置为可编辑
            Dim id As Integer
            ' Columns from the reader may be read-only, so all are unlocked before the discount
            ' overwrite and before grid editing.
            For id = 0 To CLass_Dgv.T_Dt.Columns.Count - 1
                CLass_Dgv.T_Dt.Columns(id).ReadOnly = False
            Next
            For id = 0 To CLass_Dgv.T_Dt.Rows.Count - 1
                ' The store's retail and member discounts replace the base ones only where the
                ' store price row is marked valid. The three helper columns are then dropped, so
                ' callers see only 零售折扣 and 会员折扣.
                If CLass_Dgv.T_Dt.Rows(id).Item("门店_有效") = True Then
                    CLass_Dgv.T_Dt.Rows(id).Item("零售折扣") = CLass_Dgv.T_Dt.Rows(id).Item("门店_零售折扣")
                    CLass_Dgv.T_Dt.Rows(id).Item("会员折扣") = CLass_Dgv.T_Dt.Rows(id).Item("门店_会员折扣")
                End If
            Next

            CLass_Dgv.T_Dt.Columns.Remove("门店_有效")
            CLass_Dgv.T_Dt.Columns.Remove("门店_零售折扣")
            CLass_Dgv.T_Dt.Columns.Remove("门店_会员折扣")
            ' Keep-grid mode copies the table now shown, strips its sum row, and merges the new
            ' rows into it by DataTable.Merge rules. A fresh sum row is added below.
            If Me.ChkNo_Clear_Dgv.Checked Then
                If Not DGV.DataSource Is Nothing Then
                    Dt_Temp = DGV.DataSource
                    Dim Dt_temp1 As DataTable
                    Dt_temp1 = Dt_Temp.Copy
                    CLass_Dgv.OC_DT_del_SumRow(Dt_temp1)
                    Dt_temp1.Merge(CLass_Dgv.T_Dt)
                    CLass_Dgv.T_Dt = Dt_temp1
                End If
            End If

            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Me.Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            ' Order matters: the number column, then the select column, then the sum row are added
            ' to T_Dt before OC_Dt_To_Dgv binds it.
            CLass_Dgv.OC_Dt_Add_No()
            CLass_Dgv.T_Add_Select = True

            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            Check_Qx()
            Console.WriteLine("dgv disp end:" & Now.ToString(OC_format_DateTime))
            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If
            ' The 选取 check column is shown only when the grid allows multi-select, which the
            ' ticked-row handlers rely on.
            Me.DGV.Columns("选取").Visible = Me.DGV.MultiSelect

            DGVHeight_Add()
            Dgv_stop_disp_back(Me.DGV)

        Catch ex As Exception
            ' Exit Sub still runs Finally, which closes the prompt and the reader and restores the
            ' cursor.
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Prompt_Proc_Close()
            If IsNothing(SqlRd) = False Then
                SqlRd.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Passes the three purchase-cost columns and the stock column to Set_DGV_YgQx for permission
    ''' handling. It then disables the supplier menu item for users without "查看进货价".
    ''' </summary>
    Private Sub Check_Qx()
        Dim Qx_coll_name(2) As String
        Dim unVisible_coll_name(0) As String
        Qx_coll_name(0) = "进货折扣"
        Qx_coll_name(1) = "最后进货价"
        Qx_coll_name(2) = "成本单价"
        unVisible_coll_name(0) = "库存数"

        Set_DGV_YgQx(DGV, Qx_coll_name, unVisible_coll_name)

        If OC_Check_Ygqx("查看进货价", False, "") = False Then
            Me.显示与商品发生过采购业务的供应商ToolStripMenuItem.Enabled = False
        End If
        ' Only 批发折扣3 is checked, but both columns are hidden, because every select list above adds
        ' 批发折扣3 and 批发折扣4 together.
        If LOA_int_pfzk23_use_flag = 0 Then
            If Check_DGV_ColName_Exist_Flag(Me.DGV, "批发折扣3") Then
                DGV.Columns("批发折扣3").Visible = False
                DGV.Columns("批发折扣4").Visible = False
            End If
        End If


    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the add window. The grid is not re-queried here.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim SP As New Class_SP
        SP.OPEN_window_SP_Add(False, "", False)

    End Sub

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        Look_Doc()
    End Sub
    ''' <summary>
    ''' Opens the view window for the current row's bkid, or with 0 when no row is current.
    ''' </summary>
    Private Sub Look_Doc()
        If DGV.CurrentRow Is Nothing Then
            Dim SP As New Class_SP
            SP.OPEN_window_SP_Look(0)
        Else
            Dim SP As New Class_SP
            SP.OPEN_window_SP_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value)
        End If
    End Sub

    ''' <summary>
    ''' Collects every ticked row with a non-zero bkid into the three parallel arrays, growing each
    ''' by one per row. If nothing is ticked, the arrays keep their previous contents and the dialog
    ''' stays open.
    ''' </summary>
    Private Sub BtnSelect_Sp_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_Sp_2.Click
        '获取函数操作指定类事件代码--------------------------------------------------
        Dim P As Integer = 0
        Dim BkId As Long = 0
        Dim TXM As String = ""
        Dim SPMC As String = ""
        Dim i As Integer

        For i = 0 To DGV.Rows.Count - 1
            BkId = DGV.Rows(i).Cells("bkid").Value
            TXM = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("条形码").Value)
            SPMC = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("品名").Value)
            If BkId <> 0 Then
                If DGV.Rows(i).Cells("选取").Value = True Then  '判断选取是打勾了，如果打勾了，则加入
                    ReDim Preserve Select_SP_2(P)
                    ReDim Preserve Select_SP_txm2(P)
                    ReDim Preserve Select_SP_spmc2(P)
                    Select_SP_2(P) = BkId
                    Select_SP_txm2(P) = TXM
                    Select_SP_spmc2(P) = SPMC
                    P = P + 1
                End If
            End If
        Next

        If P = 0 Then
            MsgBox("请先选择表格中的商品！", MsgBoxStyle.Information)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK '执行查找操作
        End If
    End Sub

    ''' <summary>
    ''' Single-pick path on the current row. The arrays are reset to one element before the bkid
    ''' check, so a row with bkid 0 leaves them holding default values and does not close the
    ''' dialog.
    ''' </summary>
    Private Sub Ret_sp()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的商品！", MsgBoxStyle.Information)
            Exit Sub
        End If

        ReDim Select_SP_2(0)
        ReDim Select_SP_txm2(0)
        ReDim Select_SP_spmc2(0)
        If DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value = 0 Then
            Exit Sub
        End If
        Select_SP_2(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value
        Select_SP_txm2(0) = OC_DbFiledVal_Ret_StrVal(DGV.Rows(DGV.CurrentRow.Index).Cells("条形码").Value)
        Select_SP_spmc2(0) = OC_DbFiledVal_Ret_StrVal(DGV.Rows(DGV.CurrentRow.Index).Cells("品名").Value)
        Me.DialogResult = Windows.Forms.DialogResult.OK '执行查找操作
    End Sub
    ''' <summary>
    ''' Requires the "删除商品" permission and a Yes on the confirmation before anything is collected.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        '删除指定的商品
        If OC_Check_Ygqx("删除商品", True, "") = False Then
            Exit Sub
        End If
        If MsgBox("您确认要删除这些选中的商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim SP As New Class_SP
        Dim Pan As Boolean = False
        Dim bkid As Long() = {}
        Dim txm As String() = {}
        Dim P As Integer = -1


        ' Walks backward so RemoveAt does not shift the rows not yet visited. Starting at Count-2
        ' means the last grid row is never examined.
        For i = Me.DGV.Rows.Count - 2 To 0 Step -1
            If Me.DGV.Rows(i).Cells("选取").Value = True Then
                P += 1
                ReDim Preserve bkid(P)
                bkid(P) = Me.DGV.Rows(i).Cells("bkid").Value
                ReDim Preserve txm(P)
                txm(P) = Me.DGV.Rows(i).Cells("条形码").Value.ToString
                Me.DGV.Rows.RemoveAt(i)
                Pan = True
            End If
        Next
        ' With no ticked rows, the current row alone is deleted.
        If Not Pan Then
            If Not Me.DGV.CurrentRow Is Nothing Then
                P += 1
                ReDim Preserve bkid(P)
                bkid(P) = Me.DGV.CurrentRow.Cells("bkid").Value
                ReDim Preserve txm(P)
                txm(P) = Me.DGV.CurrentRow.Cells("条形码").Value.ToString
                Me.DGV.Rows.Remove(Me.DGV.CurrentRow)
                Pan = True
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' SP_Del receives the parallel bkid and barcode arrays, which are empty when nothing was
        ' chosen. The grid row numbers are then rewritten, and the closing message depends on Pan.
        SP.SP_Del(bkid, txm)
        CLass_Dgv.OC_Dgv_XH_rewrite()
        Me.Cursor = Cursors.Default
        If Pan Then
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品", MsgBoxStyle.OkOnly)
        End If
    End Sub
End Class
