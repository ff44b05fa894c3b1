' Searches inventory transfer documents in [转仓单] for the "all" tab and shows them in dgv_all,
' either as one row per document with a derived receive status or as one row per product with
' summed quantities joined to bookinfo. Both search routines build the same WHERE clause from the
' tab's filter controls plus an optional product filter, write into the form-level SqlStr and Dt,
' then pass the table to CLass_Dgv, which appends a total row and binds the grid under the layout
' key from Get_Tab_Dgv_Name_all. Option Compare Text makes string comparisons such as the status
' names below case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form

#Region "查找转仓单"
    ''' <summary>
    ''' Document-level search: loads the header columns of each matching transfer, adds 单据接收状态, and
    ''' shows the result with a total row over the five 合计 columns.
    ''' </summary>
    Private Sub Find_all_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Datebm As String = "审核时间", Dr As OleDb.OleDbDataReader = Nothing
        Dim Hjcols() As String = New String() {"合计数量", "合计码洋", "合计实洋", "合计接收数", "合计拒收数"}, Tab As String
        Dim FilterStr As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            Tab = "[转仓单]"
            ' DISTINCT leaves one row for each distinct combination of these header columns, even
            ' if the table holds several rows per document.
            SqlStr = "select distinct 单据编号, 日期,审核时间,转出仓库, 转入仓库" : SqlStr += " ,合计数量,合计码洋,合计实洋,合计接收数,合计拒收数,单据备注,工号,门店名称,机器编号"
            SqlStr += " from " & Tab
            ' Only rows whose 作废 equals YwDj_Zt.YXDJ are searched.
            SqlStr += " where [作废]='" & YwDj_Zt.YXDJ & "'"
            If chkzdrq_all.Checked Then SqlStr += " and [日期] between ###" & dtpzdrq1_all.Value.ToString(OC_format_DateTime) & "### and ###" & dtpzdrq2_all.Value.ToString(OC_format_DateTime) & "###"
            If chkshrq_all.Checked Then SqlStr += " and [审核时间] >='" & dtpshrq1_all.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" & dtpshrq2_all.Value.ToString(OC_format_DateTime) & "'"
            ' Doubling single quotes keeps typed text inside the SQL literal, and the surrounding
            ' % lets the text match anywhere in the field.
            If cmbdjbz_all.Text <> "" Then SqlStr += " and [单据备注] like '%" & cmbdjbz_all.Text.Replace("'", "''") & "%'"
            If txtdjbh_all.Text <> "" Then SqlStr += " and [单据编号] like '%" & txtdjbh_all.Text.Replace("'", "''") & "%'"
            ' "所有仓库" means no warehouse restriction, so the condition is added only when a
            ' specific warehouse is chosen.
            If cmbckin_all.Text <> "所有仓库" Then SqlStr += " and [转入仓库]='" & cmbckin_all.Text.Replace("'", "''") & "'"
            If cmbckout_all.Text <> "所有仓库" Then SqlStr += " and [转出仓库]='" & cmbckout_all.Text.Replace("'", "''") & "'"
            ' Example: quantity 10 with 7 received and 3 rejected passes "完成" and "完成_有拒收"; 10
            ' with 10 received and 0 rejected passes "完成_全部接收"; 10 with 6 received and 2 rejected
            ' passes only "等待接收". "所有" adds nothing.
            Select Case cmbjszt_all.Text
                Case "所有"
                Case "完成" : SqlStr += " and 合计数量= 合计接收数 + 合计拒收数"
                Case "完成_全部接收" : SqlStr += " and 合计数量=合计接收数 and 合计拒收数=0"
                Case "完成_有拒收" : SqlStr += " and 合计数量=合计接收数 + 合计拒收数  and 合计拒收数<>0"
                Case "等待接收" : SqlStr += " and 合计数量<>合计接收数 + 合计拒收数"
            End Select

            ' Find_Type is lowercased, so "SQL" also matches. Any other value leaves FilterStr
            ' empty, and then no product filter is applied.
            Select Case Find_Type.ToLower
                Case "sql"
                    FilterStr = UC_find_windows_sp_all.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    FilterStr = Outform_in_Sqlstr
            End Select
            ' The product filter is a WHERE fragment on bookinfo, so a row is kept only if its
            ' bkid belongs to a matching product.
            If FilterStr <> "" Then SqlStr += " and [bkid] in (select [bkid] from [bookinfo] where " & FilterStr & ")"
            SqlStr += " order by [单据编号]"

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, Dr)
            Dt = New DataTable
            Dt.Load(Dr)
            ' The status column must be added after Load and before CLass_Dgv receives Dt, because
            ' the added total row and the grid are built from this table.
            Dt_Set_Jszt_hz(Dt)

            dgv_all.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = dgv_all
            CLass_Dgv.T_Sumcol_Text = Datebm
            CLass_Dgv.T_Sumcol_hjcols = Hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_all()
            ' The total row is added to Dt before binding, so it appears as the last grid row.
            CLass_Dgv.OC_DT_Add_SumRow()
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed even when the query throws. It is still Nothing if RunSql never
            ' assigned it.
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Product-level search: sums quantity and price columns per bkid over the matching transfer
    ''' rows, then attaches product details from bookinfo.
    ''' </summary>
    Private Sub Find_all_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_Text As String = "品名", Dr As OleDb.OleDbDataReader = Nothing
        Dim Hjcols() As String = New String() {"数量", "码洋", "实洋", "接收数量", "拒收数量"}, Tab As String
        Dim FilterStr As String = "", Sqlstr2 As String

        Me.Cursor = Cursors.WaitCursor
        Try
            Tab = "[转仓单]"
            SqlStr = "select bkid,sum(数量) as 数量,sum(码洋) as 码洋,sum(实洋) as 实洋,sum(接收数量) as 接收数量,sum(拒收数量) as 拒收数量 from " & Tab
            SqlStr += " where [作废]='" & YwDj_Zt.YXDJ & "'"
            If chkzdrq_all.Checked Then SqlStr += " and [日期] between ###" & dtpzdrq1_all.Value.ToString(OC_format_DateTime) & "### and ###" & dtpzdrq2_all.Value.ToString(OC_format_DateTime) & "###"
            If chkshrq_all.Checked Then SqlStr += " and [审核时间] >='" & dtpshrq1_all.Value.ToString(OC_format_DateTime) & "' and [审核时间] <='" & dtpshrq2_all.Value.ToString(OC_format_DateTime) & "'"
            If cmbdjbz_all.Text <> "" Then SqlStr += " and [单据备注] like '%" & cmbdjbz_all.Text.Replace("'", "''") & "%'"
            If txtdjbh_all.Text <> "" Then SqlStr += " and [单据编号] like '%" & txtdjbh_all.Text.Replace("'", "''") & "%'"
            If cmbckin_all.Text <> "所有仓库" Then SqlStr += " and [转入仓库]='" & cmbckin_all.Text.Replace("'", "''") & "'"
            If cmbckout_all.Text <> "所有仓库" Then SqlStr += " and [转出仓库]='" & cmbckout_all.Text.Replace("'", "''") & "'"
            ' These conditions test each transfer row before grouping. A product's totals
            ' therefore include only the rows that individually match the chosen status.
            Select Case cmbjszt_all.Text
                Case "所有"
                Case "完成" : SqlStr += " and 数量= 接收数量 + 拒收数量"
                Case "完成_全部接收" : SqlStr += " and 数量=接收数量 and 拒收数量=0"
                Case "完成_有拒收" : SqlStr += " and 数量=接收数量 + 拒收数量  and 拒收数量<>0"
                Case "等待接收" : SqlStr += " and 数量<>接收数量 + 拒收数量"
            End Select


            Select Case Find_Type.ToLower
                Case "sql"
                    FilterStr = UC_find_windows_sp_all.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    FilterStr = Outform_in_Sqlstr
            End Select
            If FilterStr <> "" Then SqlStr += " and bkid in ( select bkid from bookinfo where " & FilterStr & ")"
            SqlStr += " group by bkid"

            Sqlstr2 = ""
            ' The grouped query becomes the derived table dj. Receive and reject columns are left
            ' unqualified because only dj supplies them.
            Sqlstr2 = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.数量,dj.码洋,dj.实洋,接收数量,拒收数量,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
            ' The LEFT JOIN keeps a bkid even when it has no bookinfo row; its product columns are
            ' then empty, and it sorts by a null 品名.
            Sqlstr2 += " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
            Sqlstr2 += " order by sp.品名 "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Sqlstr2, Dr)
            Dt = New DataTable

            dgv_all.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            ' Here CLass_Dgv reads the reader itself through OC_SQLreader_fill_DT, so Dt stays
            ' empty until that call. No status column is added in this mode.
            CLass_Dgv.T_SQLreader = Dr
            CLass_Dgv.T_Dgv = dgv_all
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name_all()
            ' Order matters: fill, then append the total row over Hjcols, then bind.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow()
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
#End Region

    Private Sub DGV_all_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_all.ColumnHeaderMouseClick
        ' Sorting is delegated to CLass_Dgv, which holds the current table and grid.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub BtnDgvSet_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgvset_all.Click
        ' The layout dialog receives the same key as the search, so settings are stored per
        ' display mode. After it closes, Check_Qx runs again, as it does after each search.
        Dim ShowDgv As frmDgvMenu = New frmDgvMenu(Me, dgv_all, Get_Tab_Dgv_Name_all)
        ShowDgv.Left = System.Windows.Forms.Control.MousePosition.X
        ShowDgv.Top = System.Windows.Forms.Control.MousePosition.Y
        ShowDgv.ShowDialog()
        ShowDgv.Dispose()
        Check_Qx()
    End Sub

    Private Sub btnlook_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook_all.Click
        Dim djbh As String = ""

        ' CurrentRow is Nothing when the grid is empty or nothing is selected.
        If IsNothing(dgv_all.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        djbh = dgv_all.CurrentRow.Cells("单据编号").Value.ToString
        ' This call and the one in btncopydj_all differ only in the last flag passed to Look_YWDJ.
        Look_YWDJ(YwDj_Type.Zc_zsd, djbh, False, False)
    End Sub

    ''' <summary>
    ''' Bound to Click, not CheckedChanged. The search reruns only for the option that ends up
    ''' checked, not for the one being unchecked.
    ''' </summary>
    Private Sub Optdispmode_dj_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_all_dj.Click
        If Optdispmode_all_dj.Checked Then
            Call Find_all_sp("sql")
        End If
    End Sub

    Private Sub Optdispmode_mx_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_all_mx.Click
        If Optdispmode_all_mx.Checked Then
            Call Find_all_sp("sql")
        End If
    End Sub

    Private Sub Optdispmode_tj_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_all_tj.Click
        If Optdispmode_all_tj.Checked Then
            Call Find_all_sp("sql")
        End If
    End Sub

    ''' <summary>
    ''' The key selects the saved grid layout: ".明细" and ".汇总" suffixes on the form and grid names.
    ''' In document mode (neither option checked) the key is empty.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name_all() As String
        If Optdispmode_all_mx.Checked Then
            Return Me.Name & "." & dgv_all.Name & ".明细"
        ElseIf Optdispmode_all_tj.Checked Then
            Return Me.Name & "." & dgv_all.Name & ".汇总"
        Else
            Return ""
        End If
    End Function

    Private Sub btncopydj_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopydj_all.Click
        Dim djbh As String = ""

        If IsNothing(dgv_all.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        djbh = dgv_all.CurrentRow.Cells("单据编号").Value.ToString
        Look_YWDJ(YwDj_Type.Zc_zsd, djbh, False, True)

    End Sub

    Private Sub btnnewadd_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnewadd_all.Click
        Dim Tmpfrm As frmkczc = New frmkczc(True)
        ' Opens the transfer window only if the new instance exists and was not disposed during
        ' construction.
        If Tmpfrm IsNot Nothing AndAlso Not Tmpfrm.IsDisposed Then : Else : Exit Sub : End If

        ' If the window refuses the "新增" state it is disposed at once; otherwise it is shown
        ' without blocking this form.
        If Not Tmpfrm.Set_Window_Work_State("新增") Then
            Tmpfrm.Dispose()
        Else
            Tmpfrm.Show()
        End If
    End Sub

    Private Sub BtnHelp_temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp_temp.Click, btnhelp_zc.Click, btnhelp_zr.Click, btnhelp_all.Click
        MyProg.Mdl_公共子程序.Show_Help("库存转仓")
    End Sub

    Private Sub frmkczc_admin_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Each search panel is sized to the bottom edge of its search control. This runs in Shown,
        ' after the form is first displayed.
        Pan_find_temp.Height = UC_find_windows_sp_temp.Height + UC_find_windows_sp_temp.Top
        Pan_find_zc.Height = UC_find_windows_sp_zc.Height + UC_find_windows_sp_zc.Top
        Pan_find_zr.Height = UC_find_windows_sp_zr.Height + UC_find_windows_sp_zr.Top
        Pan_find_all.Height = UC_find_windows_sp_all.Height + UC_find_windows_sp_all.Top
    End Sub

    Private Sub Dt_Set_Jszt_hz(ByRef Tbl As DataTable)
        ' The status column is placed just right of 审核时间 via SetOrdinal. Rows must contain 合计数量,
        ' 合计接收数 and 合计拒收数.
        Tbl.Columns.Add("单据接收状态", GetType(String)).SetOrdinal(Tbl.Columns.Item("审核时间").Ordinal + 1)
        For Each Dtr As DataRow In Tbl.Rows
            Dim ZT As String = ""

            ZT = "等待接收"
            ' The default is "等待接收". The two tests below are mutually exclusive, since one
            ' requires zero rejects and the other nonzero. With quantity 5, received 5 and
            ' rejected 0 the result is "完成_全部接收". With 5, 3 and 2 it is "完成_有拒收".
            If OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("合计数量")) = OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("合计接收数")) And OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("合计拒收数")) = 0 Then ZT = "完成_全部接收"
            If OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("合计数量")) = OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("合计接收数")) + OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("合计拒收数")) And OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("合计拒收数")) <> 0 Then ZT = "完成_有拒收"
            Dtr.Item("单据接收状态") = ZT
        Next
    End Sub
    Private Sub Dt_Set_Jszt_mx(ByRef Tbl As DataTable)
        ' The same classification as Dt_Set_Jszt_hz, applied per item row using 数量, 接收数量 and 拒收数量.
        ' The column goes right after 类别.
        Tbl.Columns.Add("商品接收状态", GetType(String)).SetOrdinal(Tbl.Columns.Item("类别").Ordinal + 1)
        For Each Dtr As DataRow In Tbl.Rows
            Dim ZT As String = ""

            ZT = "等待接收"
            If OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("数量")) = OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("接收数量")) And OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("拒收数量")) = 0 Then ZT = "完成_全部接收"
            If OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("数量")) = OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("接收数量")) + OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("拒收数量")) And OC_DbFiledVal_Ret_DecimalVal(Dtr.Item("拒收数量")) <> 0 Then ZT = "完成_有拒收"
            Dtr.Item("商品接收状态") = ZT
        Next
    End Sub

    Private Sub btnfun_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfun_all.Click
        ' The function menu opens at the mouse position, not anchored to the button.
        ContextMenuStrip_fun_all.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
    End Sub

    Private Sub btnclose_temp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose_temp.Click, btnclose_zc.Click, btnclose_zr.Click, btnclose_all.Click
        Me.Close()
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
