' Both regions query transfer orders ([转仓单]) from the database and show the results in grids. The
' outgoing side (dgv_zc) can show per-product totals. The incoming side (dgv_zr) can show
' line-by-line detail. Each query appends WHERE conditions from the form's filters and the find
' panel to a form-level SqlStr, runs it through CNmain.RunSql, and loads the rows into the
' form-level Dt. The shared CLass_Dgv then gets a sum row and binds the grid. Radio-button
' handlers and buttons start these queries. DjTOTemp turns a whole transfer order back into a
' temporary document and then reruns the query for whichever grid it came from. Option Compare
' Text makes every string comparison here case-insensitive, including the Find_Type and status
' Select Case tests.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJ

Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form

#Region "转仓单"

    ''' <summary>
    ''' Builds one row per bkid with its quantity and amount totals, summed over every transfer
    ''' order that passes the filters, then adds product details. Find_Type "sql" takes product
    ''' conditions from the find panel, and "outform_in_sqlstr" uses the caller's condition. Any
    ''' other value applies no product filter.
    ''' </summary>
    Private Sub Find_zc_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        ' These are the quantity and amount columns handed to CLass_Dgv as T_Sumcol_hjcols for the
        ' sum row added after the fill.
        Dim Sumcol_hjcols() As String = {"数量", "码洋", "实洋", "接收数量", "拒收数量"}
        Dim Sumcol_Text As String = "品名"
        Dim Myreader As OleDb.OleDbDataReader = Nothing
        Dim Dj_consql As String = ""
        Dim Com_Text As String
        Dim Dj_Zb As String
        Dim Dj_Mx As String
        Cursor = Cursors.WaitCursor
        Try
            Dj_Zb = "[转仓单]"
            '-------------------------------------------------------
            SqlStr = "select bkid,sum(数量) as 数量,sum(码洋) as 码洋,sum(实洋) as 实洋,sum(接收数量) as 接收数量,sum(拒收数量) as 拒收数量 from " & Dj_Zb
            '仓库描述:
            If cmbckout_zc.Text = "所有本店仓库" Then
                '鉴于发货仓中可能存在其他分店的仓库:则只查询本店的出库单 ==>所有本店仓库:'
                Dim StrinSQL As String
                ' The subquery lists the current store's warehouses, so orders sent from other
                ' stores' warehouses are left out. Quotes in the store name are doubled so they
                ' stay inside the SQL literal.
                StrinSQL = "select 名称 as 转出仓库 " & _
                "from 仓库信息 where 门店名称='" & Replace(OC_Curr_StoreName, "'", "''") & "'"

                SqlStr = SqlStr & " where 转出仓库  in (" & StrinSQL & ")"
            Else
                SqlStr = SqlStr & " where 转出仓库 = '" & Replace(cmbckout_zc.Text, "'", "''") & "'"
            End If

            '单据的查询条件30:
            If chkzdrq_zc.Checked Then
                ' The make-date range uses between, so both picker values are included.
                SqlStr &= " and [日期] between ###" & dtpzdrq1_zc.Value.ToString(OC_format_DateTime) & "### and ###" & dtpzdrq2_zc.Value.ToString(OC_format_DateTime) & "###"
            End If
            ' Audit time is compared against the two formatted picker values, inclusive at both
            ' ends.
            If chkshrq_zc.Checked Then SqlStr &= " and [审核时间] >='" & dtpshrq1_zc.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" & dtpshrq2_zc.Value.ToString(OC_format_DateTime) & "'"

            ''单据说明:
            If cmbdjbz_zc.Text <> "" Then SqlStr &= " and [单据备注] like '%" & Replace(cmbdjbz_zc.Text, "'", "''") & "%'"
            ''单据号码
            If txtdjbh_zc.Text <> "" Then SqlStr &= " and [单据编号] like '%" & Replace(txtdjbh_zc.Text, "'", "''") & "%'"

            '新增:2020-9-3
            If cmbckin_zc.Text <> "所有仓库" Then SqlStr &= " and [转入仓库]='" & Replace(cmbckin_zc.Text, "'", "''") & "'"

            ''处理状态:
            Com_Text = cmbjszt_zc.Text
            ' Status rules: a line is done when 数量 = 接收数量 + 拒收数量. For example, 10 sent, 7 received
            ' and 3 rejected is done; "等待接收" is every line that is not.
            Select Case Com_Text
                ' "所有" adds no condition, so every status is listed.
                Case "所有"
                Case "完成"
                    SqlStr &= " and 数量= 接收数量 + 拒收数量"
                ' For example, 5 sent, 5 received and 0 rejected matches here and under 完成, but
                ' not under 完成_有拒收.
                Case "完成_全部接收"
                    SqlStr &= " and 数量=接收数量 and 拒收数量=0"
                Case "完成_有拒收"
                    SqlStr &= " and 数量=接收数量 + 拒收数量  and 拒收数量<>0"
                Case "等待接收" '未完成
                    SqlStr &= " and 数量<>接收数量 + 拒收数量"
            End Select
            '-----------------------------------
            Select Case Find_Type.ToLower
                ' The find panel's condition is built for the current store with the "所有仓库" scope.
                Case "sql"
                    Dj_consql = UC_find_windows_sp_zc.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    Dj_consql = Outform_in_Sqlstr
            End Select
            If Dj_consql <> "" Then
                ' The product condition is applied through a bkid subquery before grouping,
                ' because the grouped query has no bookinfo columns of its own.
                SqlStr &= " and bkid in ( select bkid from bookinfo where " & Dj_consql & ")"
            End If
            '-------------------------------------------------------
            SqlStr &= " group by bkid"
            '-------------------------------------------------------
            Dj_Mx = ""
            ' The outer query joins the grouped totals to bookinfo. Thanks to the left join, a
            ' bkid with no product record still shows its totals, with the product columns empty.
            Dj_Mx = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.数量,dj.码洋,dj.实洋,接收数量,拒收数量,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
            Dj_Mx &= " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
            Dj_Mx &= " order by sp.品名 "
            '-----------------------------------
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' Myreader is read afterwards, so RunSql is expected to open it here.
            CNmain.RunSql(Dj_Mx, Myreader)

            ' CLass_Dgv is shared by both grids, so every target property is reassigned before
            ' each fill. The order matters: set the properties, fill Dt from the reader, add the
            ' sum row, then bind.
            Dt = New DataTable
            dgv_zc.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Myreader
            CLass_Dgv.T_Dgv = dgv_zc
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            ' In totals mode the layout key ends in ".汇总".
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_zc()
            CLass_Dgv.OC_SQLreader_fill_DT()

            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
            '-----------------------------------
        Catch ex As Exception
            ' Errors are shown and swallowed, so callers carry on after a failed query.
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed, the cursor restored and the prompt closed whether or not the
            ' query succeeded.
            If Not IsNothing(Myreader) Then Myreader.Close()
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try


    End Sub
    Private Sub DGV_zc_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_zc.ColumnHeaderMouseClick
        ' Sorting acts through CLass_Dgv, which points at whichever grid was loaded last.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub BtnDgvSet_zc_Click(sender As Object, e As EventArgs) Handles btndgvset_zc.Click
        ' The layout dialog opens modally at the mouse pointer and works on the current mode's
        ' layout key. Check_Qx runs again afterwards because the columns may have changed.
        Dim frmDgvMenu1 As frmDgvMenu = New frmDgvMenu(Me, dgv_zc, Get_Tab_Dgv_Name_zc(), Nothing, Nothing)
        frmDgvMenu1.Left = MousePosition.X
        frmDgvMenu1.Top = MousePosition.Y
        frmDgvMenu1.ShowDialog()
        frmDgvMenu1.Dispose()
        Check_Qx()

    End Sub

    Private Sub btnlook_zc_Click(sender As Object, e As EventArgs) Handles btnlook_zc.Click
        Dim Djbh As String = ""
        If IsNothing(dgv_zc.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' The document number comes from the selected row's 单据编号 cell.
        Djbh = dgv_zc.CurrentRow.Cells("单据编号").Value.ToString
        ' This differs from btncopydj_zc only in the fourth argument, False here and True there.
        Look_YWDJ(YwDj_Type.Zc_zsd, Djbh, False, False)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button being cleared and the one being set. Testing Checked
    ''' makes the query run once per mode switch, not twice.
    ''' </summary>
    Private Sub Optdispmode_dj_zc_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_zc_dj.CheckedChanged
        If Optdispmode_zc_dj.Checked Then
            Find_zc_sp("sql", "")
        End If
    End Sub
    Private Sub Optdispmode_mx_zc_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_zc_mx.CheckedChanged
        If Optdispmode_zc_mx.Checked Then
            Find_zc_sp("sql", "")
        End If
    End Sub
    Private Sub Optdispmode_tj_zc_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_zc_tj.CheckedChanged
        If Optdispmode_zc_tj.Checked Then
            Find_zc_sp("sql", "")
        End If
    End Sub

    ''' <summary>
    ''' Returns a layout key of the form name, grid name and mode suffix, for example ".明细" in
    ''' detail mode. Document mode returns "".
    ''' </summary>
    Private Function Get_Tab_Dgv_Name_zc() As String
        If Optdispmode_zc_mx.Checked Then
            Return Me.Name & "." & dgv_zc.Name & ".明细"
        ElseIf Optdispmode_zc_tj.Checked Then
            Return Me.Name & "." & dgv_zc.Name & ".汇总"
        End If
        Return ""
    End Function

    Private Sub btncopydj_zc_Click(sender As Object, e As EventArgs) Handles btncopydj_zc.Click
        Dim Djbh As String = ""
        If IsNothing(dgv_zc.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        Djbh = dgv_zc.CurrentRow.Cells("单据编号").Value.ToString
        Look_YWDJ(YwDj_Type.Zc_zsd, Djbh, False, True)
    End Sub

    ''' <summary>
    ''' The button and the context menu share DjTOTemp; only the source grid differs.
    ''' </summary>
    Private Sub btnToTemp_zc_Click(sender As Object, e As EventArgs) Handles btnToTemp_zc.Click
        DjTOTemp(dgv_zc)
    End Sub

    Private Sub 撤消为临时单据ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 撤消为临时单据ToolStripMenuItem.Click
        DjTOTemp(dgv_all)
    End Sub
    ''' <summary>
    ''' Turns the selected transfer order into a temporary document. It runs the checks in order: a
    ''' row is selected, the number is not blank, the closing date allows it, and the user confirms.
    ''' If the change succeeds, it reruns the query for the source grid.
    ''' </summary>
    Private Sub DjTOTemp(ByRef DGV As DataGridView)

        With DGV
            Dim Djbh As String = ""
            If .CurrentRow Is Nothing Then
                MsgBox("请先选择表格中的记录！", vbInformation)
                Exit Sub
            Else
                ' This is the same row as CurrentRow, read by index.
                Djbh = .Rows(.CurrentRow.Index).Cells("单据编号").Value.ToString
            End If
            ' A selected row with a blank 单据编号 is rejected with the same message.
            If Djbh = "" Then
                MsgBox("请先选择表格中的记录！", vbInformation)
                Exit Sub
            End If
            '检测:是否是结帐日期:
            Dim djrq As Date = Nothing
            ' Check_JZ_Date returning False stops the operation, so closed accounting periods are
            ' not touched.
            djrq = Mdl_公共子程序.OC_DbFiledVal_Ret_DateVal(.CurrentRow.Cells("日期").Value)
            If Not Mdl_公共子程序.Check_JZ_Date(djrq) Then
                Exit Sub
            End If
            '----------------------------------------
            Dim Msg As String = ""
            Msg &= "您现在确认要将单据:" & Djbh & " 转为【临时单据】吗"
            Msg &= vbCrLf & vbCrLf & "注:此操作会将整张转仓单移入【临时单据】状态"
            Msg &= vbCrLf & "  会将此单据里的所有商品转仓数量变化全部撤消返回(转出仓库\接收仓库)"
            Msg &= vbCrLf & vbCrLf & "注:如果只是针对单据里的部分商品,可以选中单个商品填写拒收数量"
            Msg &= vbCrLf & "  软件判断商品是否完成转仓操作的依据:  接收数量 = 转仓数量  "

            ' Only "Yes" continues; "No" leaves the document unchanged.
            If MessageBox.Show(Msg, "撤消转仓", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            '-------------------------------------------------------------------
            If Zcd_Exch_TO_Temp(Djbh) Then

                Dim DGV_Name As String = DGV.Name
                Select Case DGV_Name
                    Case dgv_zc.Name
                        Find_zc_sp("sql", "")
                    Case dgv_all.Name
                        Find_all_sp("sql", "")
                End Select

            End If

        End With
    End Sub

#End Region

#Region "转入单"

    ''' <summary>
    ''' The panel's height follows the find control's bottom edge. For example, Top 10 and Height
    ''' 120 give the panel a height of 130.
    ''' </summary>
    Private Sub UC_find_windows_sp_zr_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp_zr.Resize
        '当查询面板大小发生变化时,下面的附加窗口cmbFindItems_zr 会自动伸缩( Anchor =Top,Left,Right,Bottom  --自动伸缩大小)
        Pan_find_zr.Height = UC_find_windows_sp_zr.Height + UC_find_windows_sp_zr.Top
    End Sub

    Private Sub BtnPrn_zr_Click(sender As Object, e As EventArgs) Handles btnprn_zr.Click
        Dim FRMID As frmprndgv
        Dim Headstr As String
        ' The print header shows the two make-date pickers' text, even when the date filter is not
        ' checked.
        Headstr = "起始时间:" & dtpzdrq1_zr.Text & vbCrLf & "终止时间:" & dtpzdrq2_zr.Text
        '---------------------------
        FRMID = New frmprndgv(dgv_zr, Get_Tab_Dgv_Name_zr(), "转仓单", Headstr)
        ' If the print form comes back missing or disposed, nothing is shown.
        If FRMID Is Nothing OrElse FRMID.IsDisposed Then
            Exit Sub
        End If
        FRMID.ShowDialog()
        FRMID.Dispose()
    End Sub

    Private Sub BtnFind_zr_Click(sender As Object, e As EventArgs) Handles btnfind_zr.Click
        Find_zr_sp("sql", "")
    End Sub
    ''' <summary>
    ''' Public, so other code can run the incoming query with its own product condition. Each button
    ''' is hidden first and then shown per mode: none in totals mode, look/copy plus document-level
    ''' receive/reject in document mode, and item-level receive/reject plus quantity entry in detail
    ''' mode.
    ''' </summary>
    Public Sub Find_zr_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        btnrec_select_sp_zr.Visible = False
        btnnojs_select_sp_zr.Visible = False
        btnwriteSL_zr.Visible = False
        btncopy_zr.Visible = False
        btnlook_zr.Visible = False
        If Not Optdispmode_zr_tj.Checked Then
            btncopy_zr.Visible = True
            btnlook_zr.Visible = True
        End If
        '--------------------
        If Optdispmode_zr_dj.Checked Then
            btnrec_select_sp_zr.Text = "选中单据全部接收"
            btnnojs_select_sp_zr.Text = "选中单据全部拒收"
            btnrec_select_sp_zr.Visible = True
            btnnojs_select_sp_zr.Visible = True
        End If
        If Optdispmode_zr_mx.Checked Then
            btnrec_select_sp_zr.Text = "选中商品全部接收"
            btnnojs_select_sp_zr.Text = "选中商品全部拒收"
            btnrec_select_sp_zr.Visible = True
            btnnojs_select_sp_zr.Visible = True
            btnwriteSL_zr.Visible = True
        End If
        ' Button states are set even while the form is hidden, but the query itself waits until
        ' the form is visible.
        If Not Me.Visible Then
            Exit Sub
        End If
        ' If no mode is checked, no query runs, but the row colouring below still does.
        If Optdispmode_zr_dj.Checked Then Find_zr_sp_hz(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_zr_mx.Checked Then Find_zr_sp_mx(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_zr_tj.Checked Then Find_zr_sp_tj(Find_Type, Outform_in_Sqlstr)
        Dgv_NoJs_Row_Bkcolor(dgv_zr)
    End Sub

    ''' <summary>
    ''' Lists one row per transfer line arriving at the selected warehouse, with its product fields
    ''' attached. The rows are ordered by document number and then line id, so each document's lines
    ''' stay together in entry order.
    ''' </summary>
    Private Sub Find_zr_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_Text As String = "品名"
        Dim Sumcol_hjcols() As String = {"数量", "码洋", "实洋", "接收数量", "拒收数量"}
        Dim Myreader As OleDb.OleDbDataReader = Nothing
        Dim Dj_consql As String = ""

        Dim Dj_Zb As String

        Cursor = Cursors.WaitCursor
        Try
            Dj_Zb = "[转仓单]"

            '-------------------------------------------------------
            SqlStr = "select dj.单据编号, dj.日期,dj.审核时间, dj.转出仓库, dj.转入仓库,dj.合计数量,dj.合计接收数,dj.合计拒收数"
            ' The unprefixed columns come from bookinfo through the join.
            SqlStr &= ",dj.[bkid],[条形码],[品名],[类别],[单位],[单价]"
            SqlStr &= ",dj.成本单价,dj.数量,dj.码洋,dj.实洋,dj.接收数量,dj.接收时间,dj.接收备注,dj.拒收数量,dj.拒收时间,dj.拒收原因,dj.备注,dj.工号,dj.门店名称"
            SqlStr &= ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,dj.id"
            '20200219 :  . 其它属性1 as 微商城分类,其它属性2 as 供应商

            SqlStr = SqlStr & " from " & Dj_Zb & " as dj "
            ' The left join keeps transfer lines whose bkid has no product record.
            SqlStr &= " left join [bookinfo] on dj.[bkid]=[bookinfo].[bkid] "


            '仓库描述:
            If cmbckin_zr.Text = "所有本店仓库" Then
                ' This mirrors the outgoing side but filters on 转入仓库 against the current store's
                ' warehouses.
                Dim StrinSQL As String = "select 名称 as 转入仓库 from 仓库信息 where 门店名称='" & Replace(OC_Curr_StoreName, "'", "''") & "'"

                SqlStr = SqlStr & " where 转入仓库  in (" & StrinSQL & ")"
            Else
                SqlStr = SqlStr & " where 转入仓库 = '" & Replace(cmbckin_zr.Text, "'", "''") & "'"
            End If

            '单据的查询条件30:
            If chkzdrq_zr.Checked Then
                SqlStr &= " and [日期] between ###" & dtpzdrq1_zr.Value.ToString(OC_format_DateTime) & "### and ###" & dtpzdrq2_zr.Value.ToString(OC_format_DateTime) & "###"
            End If
            If chkshrq_zr.Checked Then SqlStr &= " and [审核时间] >='" & dtpshrq1_zr.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" & dtpshrq2_zr.Value.ToString(OC_format_DateTime) & "'"
            '单据说明:
            If cmbdjbz_zr.Text <> "" Then SqlStr &= " and [单据备注] like '%" & Replace(cmbdjbz_zr.Text, "'", "''") & "%'"
            ''单据号码
            If txtdjbh_zr.Text <> "" Then SqlStr &= " and [单据编号] like '%" & Replace(txtdjbh_zr.Text, "'", "''") & "%'"
            ''发货仓库  20200-9-3
            If cmbckout_zr.Text <> "所有仓库" Then SqlStr &= " and [转出仓库]='" & Replace(cmbckout_zr.Text, "'", "''") & "'"
            ''处理状态:
            Dim Com_Text As String
            Com_Text = cmbjszt_zr.Text
            ' These are the same status rules as the totals query, applied to each line's own
            ' quantities.
            Select Case Com_Text
                Case "所有"
                Case "完成"
                    SqlStr &= " and dj.数量= dj.接收数量 + dj.拒收数量"
                Case "完成_全部接收"
                    SqlStr &= " and dj.数量=dj.接收数量 and dj.拒收数量=0"
                Case "完成_有拒收"
                    SqlStr &= " and dj.数量=dj.接收数量 + dj.拒收数量  and dj.拒收数量<>0"

                Case "等待接收" '未完成
                    SqlStr &= " and dj.数量<>dj.接收数量 + dj.拒收数量"
            End Select
            '-----------------------------------
            Select Case Find_Type.ToLower
                Case "sql"
                    Dj_consql = UC_find_windows_sp_zr.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    Dj_consql = Outform_in_Sqlstr
            End Select
            ' The product condition is wrapped in parentheses so an OR inside it cannot escape the
            ' ANDs before it.
            If Dj_consql <> "" Then SqlStr &= " and (" & Dj_consql & ")"
            '-----------------------------------
            SqlStr &= " order by dj.[单据编号],dj.[id] "
            '-----------------------------------
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, Myreader)

            Dt = New DataTable
            ' Dt is loaded straight from the reader, so the CLass_Dgv reader fill is not used on
            ' this path.
            Dt.Load(Myreader)
            ' The header totals and id are dropped only after both status helpers have run, so
            ' they are still in the table for those calls but never reach the grid.
            Dt_Set_Jszt_hz(Dt) '检测明细记录中的处理状态：主要针对多条件过滤时
            Dt_Set_Jszt_mx(Dt)
            Dt.Columns.Remove("id")
            Dt.Columns.Remove("合计数量")
            Dt.Columns.Remove("合计接收数")
            Dt.Columns.Remove("合计拒收数")

            dgv_zr.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = dgv_zr
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_zr()
            ' The sum row is added to the already-filled Dt, and then the grid is bound.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
            '-----------------------------------
        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        Finally
            If Not IsNothing(Myreader) Then Myreader.Close()
            Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try
    End Sub

#End Region

End Class
