' Option Compare Text makes the string comparisons below case-insensitive. The code fills two
' grids of stock-transfer documents: DGV_temp lists pending documents from [转仓待审核单], and dgv_zc
' lists documents from 转仓单 whose outgoing warehouse is in the current store. Each search builds
' SQL in the shared SqlStr field from the filter controls and runs it through CNmain.RunSql into
' an OleDbDataReader. The result lands in the shared Dt field, and CLass_Dgv adds a sum row and
' binds it to the grid. The display-mode radio buttons pick the query and the saved-layout name
' from Get_Tab_Dgv_Name_temp or Get_Tab_Dgv_Name_zc. Button handlers view, copy, delete, approve
' or create documents, and most of them re-run the search afterwards.
Option Compare Text
Imports System.Data.OleDb
Imports MyDB
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyProg
Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form

#Region "库存转仓--调出仓库的默认操作"
  ''' <summary>
  ''' Lists one row per product with quantity and price totals summed over all matching pending
  ''' documents. Find_Type is lower-cased, so "SQL" and "sql" act the same: "sql" takes the product
  ''' filter from UC_find_windows_sp_temp, "outform_in_sqlstr" uses the passed string, and any other
  ''' value adds no product filter.
  ''' </summary>
  Private Sub Find_temp_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
    ' These names are handed to CLass_Dgv as the total columns, so each one must appear in the
    ' sql_select output below.
    Dim CLass_Dgv_Sumcol_hjcols As String() = {"数量", "码洋", "实洋"}
    Dim CLass_Dgv_Sumcol_Text As String = "品名"
    Dim condition_str As String = ""

    Dim myreader As OleDbDataReader = Nothing
    Me.Cursor = Cursors.WaitCursor
    Try
      Dim table_Name As String
      table_Name = "[转仓待审核单]"
      SqlStr = "select bkid,sum(数量) as 数量,sum(码洋) as 码洋,sum(实洋) as 实洋 from " & table_Name

      ' BETWEEN includes both ends, so documents dated exactly on either picker value are kept.
      SqlStr += " where [日期] between ###" &
                DTPrq1_temp.Value.ToString(OC_format_DateTime) & "### and ###" &
                DTPrq2_temp.Value.ToString(OC_format_DateTime) & "###"

      If cmbdjbz_temp.Text <> "" Then
        ' Doubling single quotes keeps the text inside the SQL literal, e.g. A'B becomes 'A''B';
        ' the surrounding % makes it a substring match.
        SqlStr += " and [单据备注] like '%" & cmbdjbz_temp.Text.Replace("'", "''") & "%'"
      End If
      If Txtdjbh_temp.Text <> "" Then
        SqlStr += " and [单据编号] like '%" & Txtdjbh_temp.Text.Replace("'", "''") & "%'"
      End If

      '取消所有仓库的情况下，必须限定转出仓库在本店
      SqlStr += " and 门店名称='" & OC_Curr_StoreName & "'"

      ' "所有仓库" means no incoming-warehouse filter.
      If cmbckin_temp.Text <> "所有仓库" Then
        SqlStr += " and [转入仓库]='" & cmbckin_temp.Text.Replace("'", "''") & "'"
      End If

      Select Case Find_Type.ToLower
        Case "sql" '调入页面的
          '默认是当前登陆门店
          condition_str = UC_find_windows_sp_temp.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
        Case "outform_in_sqlstr" '其它窗体自定义
          condition_str = Outform_in_Sqlstr
      End Select
      ' The product filter runs as a subquery on bookinfo, so condition_str may only use bookinfo
      ' columns here.
      If condition_str <> "" Then
        SqlStr += " and bkid in ( select bkid from bookinfo where " & condition_str & ")"
      End If
      ' Grouping by bkid is what makes the sums span documents: a product on 3 matching documents
      ' with quantities 2, 5 and 1 shows once with 数量 8.
      SqlStr += " group by bkid"

      Dim sql_select As String = ""
      sql_select = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.数量,dj.码洋,dj.实洋,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
      ' The left join keeps grouped rows whose bkid has no bookinfo entry; their product columns
      ' come back null.
      sql_select += " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
      sql_select += " order by sp.品名 "

      Prompt_Proc_Disp("软件正在处理，请稍等。。。")
      CNmain.RunSql(sql_select, myreader)

      'Class_DGV设置
      Dt = New DataTable
      ' Detaching the old source before CLass_Dgv rebinds avoids the grid holding the previous
      ' table while columns change.
      DGV_temp.DataSource = Nothing
      CLass_Dgv.T_Dt = Dt
      CLass_Dgv.T_SQLreader = myreader
      CLass_Dgv.T_Dgv = DGV_temp
      CLass_Dgv.T_Sumcol_Text = CLass_Dgv_Sumcol_Text
      CLass_Dgv.T_Sumcol_hjcols = CLass_Dgv_Sumcol_hjcols
      CLass_Dgv.T_Add_NO = True
      CLass_Dgv.T_RowHeadersVisible = True
      CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_temp()
      ' Here CLass_Dgv fills Dt from the reader, unlike the zc searches, which call Dt.Load
      ' themselves.
      CLass_Dgv.OC_SQLreader_fill_DT()

      CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
      CLass_Dgv.OC_Dt_To_Dgv()
      Check_Qx()
    Catch ex As Exception
      MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
    Finally
      ' The reader is closed in Finally, so a failed query or bind still releases it before the
      ' cursor and prompt are reset.
      If Not IsNothing(myreader) Then
        myreader.Close()
      End If
      Me.Cursor = Cursors.Default
      Prompt_Proc_Close()
    End Try
  End Sub

  Private Sub DGV_temp_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_temp.ColumnHeaderMouseClick
    ' Sorting on header click is delegated to CLass_Dgv, which holds whichever grid the last
    ' search bound.
    CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
  End Sub

#Region "自定义表格显示格式"
  Private Sub BtnDgvSet_temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet_temp.Click
    ' The layout dialog is keyed by the same name the search uses, so edits apply to the current
    ' display mode.
    Dim frmDgv_self As frmDgvMenu = New frmDgvMenu(Me, DGV_temp, Get_Tab_Dgv_Name_temp(), Nothing, Nothing)
    frmDgv_self.Left = MousePosition.X
    frmDgv_self.Top = MousePosition.Y
    frmDgv_self.ShowDialog()
    frmDgv_self.Dispose()
    ' Check_Qx is called again after the layout change, as at the end of each search.
    Check_Qx()
  End Sub
#End Region

  Private Sub btnlook_temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook_temp.Click
    Dim Outformwindows_BillNo As String = ""
    ' CurrentRow is Nothing when the grid is empty or nothing is focused.
    If IsNothing(DGV_temp.CurrentRow) Then
      MsgBox("请先在表格中选择一行！")
      Exit Sub
    Else
      Outformwindows_BillNo = DGV_temp.CurrentRow.Cells("单据编号").Value.ToString
      ' The look and copy buttons differ only in the last Look_YWDJ argument: False here, True in
      ' btncopydj_temp_Click.
      Look_YWDJ(YwDj_Type.Zc_ydd, Outformwindows_BillNo, False, False)
    End If
  End Sub

#Region "显示方式修改"
  Private Sub Optdispmode_dj_temp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_temp_dj.CheckedChanged
    ' CheckedChanged fires on both the button losing and the one gaining the check; testing
    ' Checked makes one mode switch run one search.
    If Optdispmode_temp_dj.Checked Then
      Find_temp_sp("sql", "")
    End If
  End Sub

  Private Sub Optdispmode_mx_temp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_temp_mx.CheckedChanged
    If Optdispmode_temp_mx.Checked Then
      Find_temp_sp("sql", "")
    End If
  End Sub

  Private Sub Optdispmode_tj_temp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_temp_tj.CheckedChanged
    If Optdispmode_temp_tj.Checked Then
      Find_temp_sp("sql", "")
    End If
  End Sub
#End Region


  Private Sub btndel_temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel_temp.Click
    Dim Del_Rows() As String
    Dim ret As Boolean
    If MsgBox("您确认要删除这些选中的单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
      Exit Sub
    End If

    ' An empty array for Select_Dgv_Rows to fill with the 单据编号 values of the selected rows.
    ReDim Del_Rows(-1)
    ret = MyProg.Select_Dgv_Rows(DGV_temp, "单据编号", Del_Rows, False, False, True, False)

    If ret = True Then
      ' After deletion the row numbers are rewritten, then the search re-runs so removed documents
      ' drop out.
      Call Del_YWDJ(YwDj_Type.Zc_ydd, Del_Rows, True, "", True)
      CLass_Dgv.OC_Dgv_XH_rewrite()
      MsgBox("删除操作完成！", MsgBoxStyle.Information)
      Find_temp_sp("sql", "")
    Else
      MsgBox("您还没有选中单据，请点击表格进行选择")
    End If
  End Sub


  ''' <summary>
  ''' Builds the saved-layout key from form name, grid name and mode, e.g. a form named
  ''' frmkczc_admin in detail mode gives frmkczc_admin.DGV_temp.明细; with no mode checked it returns
  ''' an empty string.
  ''' </summary>
  Private Function Get_Tab_Dgv_Name_temp() As String
    If Optdispmode_temp_dj.Checked Then '按单据显示
      Return (Me.Name & "." & DGV_temp.Name & ".单据")
    ElseIf Optdispmode_temp_mx.Checked Then
      Return (Me.Name & "." & DGV_temp.Name & ".明细")
    ElseIf Optdispmode_temp_tj.Checked Then
      Return (Me.Name & "." & DGV_temp.Name & ".汇总")
    Else
      Return ""
    End If
  End Function

  Private Sub BtnDjsh_temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDjsh_temp.Click
    Dim Del_Rows() As String
    Dim ret As Boolean

    ReDim Del_Rows(-1)
    ret = MyProg.Select_Dgv_Rows(DGV_temp, "单据编号", Del_Rows, False, False, True, False)

    If ret = True Then
      ' The grid is refreshed only when the approval dialog returns OK; a cancelled dialog leaves
      ' it as is.
      Dim frm As New frmkczc_djsh(Del_Rows)
      If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
        Find_temp_sp("sql", "")
      End If
    Else
      MsgBox("您还没有选中单据，请点击表格选择单据")
    End If
  End Sub

  Private Sub btncopydj_temp_Click(sender As Object, e As EventArgs) Handles btncopydj_temp.Click
    Dim BillNo As String = ""
    If IsNothing(DGV_temp.CurrentRow) Then
      MsgBox("请先在表格中选择一行！")
      Exit Sub
    Else
      BillNo = DGV_temp.CurrentRow.Cells("单据编号").Value.ToString
      Look_YWDJ(YwDj_Type.Zc_ydd, BillNo, False, True)
    End If
  End Sub

  Private Sub btnnewadd_temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnewadd_temp.Click
    Dim new_dj As New frmkczc(True)
    ' The new window is checked for disposal straight after construction, and is also disposed
    ' when Set_Window_Work_State("新增") returns False, so it is shown only when both steps succeed.
    If new_dj Is Nothing OrElse new_dj.IsDisposed Then
      Exit Sub
    End If
    If new_dj.Set_Window_Work_State("新增") = False Then
      new_dj.Dispose()
      Exit Sub
    End If
    new_dj.Show()
  End Sub
#End Region

#Region "库存转仓--调入仓库的默认操作"
#Region "查询"
  Private Sub UC_find_windows_sp_zc_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp_zc.Resize
    ' Keeps the filter panel tall enough to reach the bottom edge of the resizable filter control.
    Pan_find_zc.Height = UC_find_windows_sp_zc.Height + UC_find_windows_sp_zc.Top
  End Sub
  Private Sub BtnPrn_zc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn_zc.Click
    ' The print header carries the document-date range as text from the two date pickers.
    Dim frm As New frmprndgv(dgv_zc, Get_Tab_Dgv_Name_zc(), "转仓单", "起始时间:" & dtpzdrq1_zc.Text & vbCrLf & "终止时间:" & dtpzdrq2_zc.Text)
    If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
    frm.ShowDialog()
    frm.Dispose()
  End Sub


  Private Sub BtnFind_zc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind_zc.Click
    Find_zc_sp("sql", "")
  End Sub

  ''' <summary>
  ''' Button visibility is set before the Visible check, so it follows the mode even when no query
  ''' runs: look, copy and to-temp buttons show unless the summary mode is checked, and the
  ''' quantity-change button shows only in detail mode.
  ''' </summary>
  Public Sub Find_zc_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
    btnchg_djsl_nojssl_zc.Visible = False
    btnToTemp_zc.Visible = False
    btnlook_zc.Visible = False
    btncopydj_zc.Visible = False
    If Optdispmode_zc_tj.Checked = False Then
      btnlook_zc.Visible = True
      btncopydj_zc.Visible = True
      btnToTemp_zc.Visible = True
    End If
    If Optdispmode_zc_mx.Checked = True Then
      btnchg_djsl_nojssl_zc.Visible = True
    End If

    ' A hidden form runs no query, so radio changes during setup cost nothing.
    If Me.Visible = False Then Exit Sub

    ' Each mode has its own query; the row colouring call after them runs on whatever dgv_zc then
    ' holds.
    If Optdispmode_zc_dj.Checked = True Then
      Find_zc_sp_hz(Find_Type, Outform_in_Sqlstr)
    End If
    If Optdispmode_zc_mx.Checked = True Then
      Find_zc_sp_mx(Find_Type, Outform_in_Sqlstr)
    End If
    If Optdispmode_zc_tj.Checked = True Then
      Find_zc_sp_tj(Find_Type, Outform_in_Sqlstr)
    End If
    Dgv_NoJs_Row_Bkcolor(dgv_zc)
  End Sub

  '按照明细的方式显示
  Private Sub Find_zc_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

    Dim CLass_Dgv_Sumcol_hjcols As String() = {"数量", "码洋", "实洋", "接收数量", "拒收数量"}
    Dim CLass_Dgv_Sumcol_Text As String = "品名"
    Dim condition_str As String = ""

    Dim myreader As OleDbDataReader = Nothing
    Me.Cursor = Cursors.WaitCursor
    Try
      SqlStr = "select dj.单据编号, dj.日期,dj.审核时间, dj.转出仓库, dj.转入仓库,dj.合计数量,dj.合计接收数,dj.合计拒收数"
      SqlStr += ",dj.[bkid],[条形码],[品名],[类别],[单位],[单价]"
      SqlStr += ",dj.成本单价,dj.数量,dj.码洋,dj.实洋,dj.接收数量,dj.接收时间,dj.接收备注,dj.拒收数量,dj.拒收时间,dj.拒收原因,dj.备注,dj.工号,dj.门店名称"
      SqlStr += ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,dj.id"
      SqlStr += " from 转仓单 as dj "
      SqlStr += " left join [bookinfo] on dj.[bkid]=[bookinfo].[bkid] "
      ' "所有本店仓库" expands to every warehouse in 仓库信息 belonging to the current store.
      If cmbckout_zc.Text = "所有本店仓库" Then
        Dim StrCK As String
        StrCK = "select 名称 as 转出仓库 from 仓库信息 where 门店名称='" & OC_Curr_StoreName & "'"
        SqlStr += " where 转出仓库  in (" & StrCK & ")"
      Else
        SqlStr += " where 转出仓库 = '" & cmbckout_zc.Text.Replace("'", "''") & "'"
      End If

      If chkzdrq_zc.Checked Then
        SqlStr += " and [日期] between ###" & dtpzdrq1_zc.Value.ToString(OC_format_DateTime) & "### and ###" &
                                         dtpzdrq2_zc.Value.ToString(OC_format_DateTime) & "###"
      End If
      If chkshrq_zc.Checked Then
        ' Approval time is compared as quoted strings, not as a BETWEEN on dates like 日期 above.
        SqlStr += " and [审核时间] >='" & dtpshrq1_zc.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" &
                                           dtpshrq2_zc.Value.ToString(OC_format_DateTime) & "'"
      End If

      If cmbdjbz_zc.Text <> "" Then
        SqlStr += " and [单据备注] like '%" & cmbdjbz_zc.Text.Replace("'", "''") & "%'"
      End If
      If txtdjbh_zc.Text <> "" Then
        SqlStr += " and [单据编号] like '%" & txtdjbh_zc.Text.Replace("'", "''") & "%'"
      End If
      If cmbckin_zc.Text <> "所有仓库" Then
        SqlStr += " and [转入仓库]='" & cmbckin_zc.Text.Replace("'", "''") & "'"
      End If
      ' Receive-status filter on each line: with 数量 10, 接收 7 and 拒收 3 the line is 完成 and 完成_有拒收;
      ' 接收 10 with 拒收 0 is 完成_全部接收; 接收 5 with 拒收 0 is 等待接收. "所有" or any other text adds nothing.
      Select Case cmbjszt_zc.Text
        Case "所有"
        Case "完成"
          SqlStr += " and dj.数量= dj.接收数量 + dj.拒收数量"
        Case "完成_全部接收"
          SqlStr += " and dj.数量=dj.接收数量 and dj.拒收数量=0"
        Case "完成_有拒收"
          SqlStr += " and dj.数量=dj.接收数量 + dj.拒收数量  and dj.拒收数量<>0"
        Case "等待接收"
          SqlStr += " and dj.数量<>dj.接收数量 + dj.拒收数量"
      End Select

      Select Case Find_Type.ToLower
        Case "sql" '调入页面的
          '默认是当前登陆门店
          condition_str = UC_find_windows_sp_zc.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
        Case "outform_in_sqlstr" '其它窗体自定义
          condition_str = Outform_in_Sqlstr
      End Select
      If condition_str <> "" Then
        ' Here the product condition is applied directly to the joined rows, so it filters lines
        ' rather than whole documents.
        SqlStr += " and (" & condition_str & ")"
      End If

      ' Ordering by document then id keeps each document's lines together in stored order.
      SqlStr += " order by dj.[单据编号],dj.[id] "

      Prompt_Proc_Disp("软件正在处理，请稍等。。。")
      CNmain.RunSql(SqlStr.ToString, myreader)
      Dt = New DataTable
      Dt.Load(myreader)

      ' Both status helpers run before the column removals below, while id and the 合计 columns are
      ' still in Dt.
      Dt_Set_Jszt_hz(Dt)
      Dt_Set_Jszt_mx(Dt)

      ' These columns are only fetched for the query and helpers and are dropped before binding.
      Dt.Columns.Remove("id") '删掉id列
      Dt.Columns.Remove("合计数量")
      Dt.Columns.Remove("合计接收数")
      Dt.Columns.Remove("合计拒收数")
      dgv_zc.DataSource = Nothing
      CLass_Dgv.T_Dt = Dt
      CLass_Dgv.T_Dgv = dgv_zc
      CLass_Dgv.T_Sumcol_Text = CLass_Dgv_Sumcol_Text
      CLass_Dgv.T_Sumcol_hjcols = CLass_Dgv_Sumcol_hjcols
      CLass_Dgv.T_Add_NO = True
      CLass_Dgv.T_RowHeadersVisible = True
      CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_zc()
      CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
      CLass_Dgv.OC_Dt_To_Dgv()

      Check_Qx()
    Catch ex As Exception
      MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
    Finally
      If Not IsNothing(myreader) Then
        myreader.Close()
      End If
      Me.Cursor = Cursors.Default
      Prompt_Proc_Close()
    End Try
  End Sub

  ''' <summary>
  ''' Returns one row per document using the header totals stored in 转仓单. Because the detail query
  ''' shows those totals repeated on each line row, DISTINCT reduces them to one row per document
  ''' wherever the header values agree.
  ''' </summary>
  Private Sub Find_zc_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

    Dim CLass_Dgv_Sumcol_hjcols As String() = {"合计数量", "合计码洋", "合计实洋", "合计接收数", "合计拒收数"}
    ' There is no 品名 column in this view, so the total label is placed under 审核时间.
    Dim CLass_Dgv_Sumcol_Text As String = "审核时间"
    Dim condition_str As String = ""

    Dim myreader As OleDbDataReader = Nothing
    Me.Cursor = Cursors.WaitCursor
    Try
      Dim table_Name As String
      table_Name = "[转仓单]"
      SqlStr = "select distinct 单据编号, 日期,审核时间, 转出仓库, 转入仓库"
      SqlStr += " ,合计数量,合计码洋,合计实洋,合计接收数,合计拒收数,单据备注,工号,门店名称,机器编号"
      SqlStr += " from " & table_Name
      If cmbckout_zc.Text = "所有本店仓库" Then
        Dim StrCK As String
        StrCK = "select 名称 as 转出仓库 from 仓库信息 where 门店名称='" & OC_Curr_StoreName & "'"
        SqlStr += " where 转出仓库  in (" & StrCK & ")"
      Else
        SqlStr += " where 转出仓库 = '" & cmbckout_zc.Text.Replace("'", "''") & "'"
      End If

      If chkzdrq_zc.Checked Then
        SqlStr += " and [日期] between ###" & dtpzdrq1_zc.Value.ToString(OC_format_DateTime) & "### and ###" &
                                         dtpzdrq2_zc.Value.ToString(OC_format_DateTime) & "###"
      End If
      If chkshrq_zc.Checked Then
        SqlStr += " and [审核时间] >='" & dtpshrq1_zc.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" &
                                           dtpshrq2_zc.Value.ToString(OC_format_DateTime) & "'"
      End If

      If cmbdjbz_zc.Text <> "" Then
        SqlStr += " and [单据备注] like '%" & cmbdjbz_zc.Text.Replace("'", "''") & "%'"
      End If
      If txtdjbh_zc.Text <> "" Then
        SqlStr += " and [单据编号] like '%" & txtdjbh_zc.Text.Replace("'", "''") & "%'"
      End If
      If cmbckin_zc.Text <> "所有仓库" Then
        SqlStr += " and [转入仓库]='" & cmbckin_zc.Text.Replace("'", "''") & "'"
      End If
      Select Case cmbjszt_zc.Text
        Case "所有"
        Case "完成"
          ' The same status rules as the detail view, applied to the document totals instead of
          ' each line.
          SqlStr += " and 合计数量= 合计接收数 + 合计拒收数"
        Case "完成_全部接收"
          SqlStr += " and 合计数量=合计接收数 and 合计拒收数=0"
        Case "完成_有拒收"
          SqlStr += " and 合计数量=合计接收数 + 合计拒收数  and 合计拒收数<>0"
        Case "等待接收"
          SqlStr += " and 合计数量<>合计接收数 + 合计拒收数"
      End Select

      Select Case Find_Type.ToLower
        Case "sql" '调入页面的
          '默认是当前登陆门店
          condition_str = UC_find_windows_sp_zc.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
        Case "outform_in_sqlstr" '其它窗体自定义
          condition_str = Outform_in_Sqlstr
      End Select
      If condition_str <> "" Then
        ' The product condition becomes a bkid subquery, so a document is kept when any of its
        ' lines matches.
        SqlStr += " and [bkid] in (select [bkid] from [bookinfo] where " & condition_str & ")"
      End If

      SqlStr += " order by [单据编号]"

      Prompt_Proc_Disp("软件正在处理，请稍等。。。")
      CNmain.RunSql(SqlStr.ToString, myreader)
      Dt = New DataTable
      Dt.Load(myreader)

      Dt_Set_Jszt_hz(Dt)
      dgv_zc.DataSource = Nothing
      CLass_Dgv.T_Dt = Dt
      CLass_Dgv.T_Dgv = dgv_zc
      CLass_Dgv.T_Sumcol_Text = CLass_Dgv_Sumcol_Text
      CLass_Dgv.T_Sumcol_hjcols = CLass_Dgv_Sumcol_hjcols
      CLass_Dgv.T_Add_NO = True
      CLass_Dgv.T_RowHeadersVisible = True
      CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_zc()
      CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
      CLass_Dgv.OC_Dt_To_Dgv()

      Check_Qx()
    Catch ex As Exception
      MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
    Finally
      If Not IsNothing(myreader) Then
        myreader.Close()
      End If
      Me.Cursor = Cursors.Default
      Prompt_Proc_Close()
    End Try
  End Sub
#End Region

#End Region

End Class
