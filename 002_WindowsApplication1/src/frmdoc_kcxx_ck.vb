' Lists products with their stock in the warehouse chosen in Cmbck, next to that warehouse's lower
' limit (库存下限) and the shortfall (欠缺数量). Find_sp builds the query from the search control
' UC_find_windows_sp1 and the sort settings, loads the result into Dt, merges in limits read from
' bookckxx and filters rows by the check boxes. It then hands Dt to CLass_Dgv, which adds
' numbering, a 选取 column and a sum row before binding to DGV. The 选取 flags, set by menu items,
' clicks and the space bar, choose the rows for a purchase document (Cread_Data) or a bulk limit
' change (btnchgxx_Click). Option Compare Text makes string "=" and Select Case comparisons in
' this file case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmdoc_kcxx_ck

    ''' <summary>
    ''' Kept for the form's lifetime because DGV_ColumnHeaderMouseClick keeps using it after Find_sp
    ''' has bound the grid.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    ''' <summary>
    ''' Passed to CLass_Dgv as the sum row settings just before OC_DT_Add_SumRow is called.
    ''' </summary>
    Dim Sumcol_Text = "品名"
    Dim Sumcol_hjcols As String() = New String() {"库存数", "欠缺数量"}
    Dim Item_Type As String = "商品"

    Private Sub frmdoc_kcxx_ck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Fill_Ck(Cmbck, "", False, True, True)
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        ' Called once at load so Pan_find already fits the search control before any resize
        ' happens.
        Call UC_find_windows_sp1_Resize(Me, Nothing)

    End Sub


    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' The panel's height tracks the bottom edge of the search control, so the search area
        ' grows and shrinks with it.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Try
            ' The button stays disabled while the query runs, so a second click can't start an
            ' overlapping search; Finally re-enables it even after an error.
            BtnFind.Enabled = False
            Call Find_sp()
        Catch ex As Exception
        Finally
            BtnFind.Enabled = True
        End Try
    End Sub

    Sub Find_sp()
        Dim SQL_Find As String = "", SQL_Findbkid As String = ""
        Dim SQLStr As String = ""
        Dim Wherestr As String = ""
        Dim WhereFlag As Boolean = False
        Dim rd As OleDb.OleDbDataReader = Nothing
        Dim rd_kcxx_1 As OleDb.OleDbDataReader = Nothing
        ' Both the stock subquery and the limit query filter on this warehouse, so nothing can be
        ' listed without one.
        If Cmbck.Text = "" Then MessageBox.Show("请先选择一个仓库！") : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The last three columns are removed again by the Replace calls after the ORDER BY is
            ' built. Those calls match the exact text ", [停用]", ",[拼音编号]" and ",[删除]", so this
            ' list's spacing and commas must stay as they are.
            SQL_Find = "select bookinfo.[bkid],[条形码],[品名],[类别],[单位],[单价],book仓库.[数量] as [库存数], [其它属性2] as 供应商,退货日期,最后进货时间,总销售数量,总进货数量,[进货折扣],[最后进货价],[成本单价],[出版社], [停用],[拼音编号],[删除]"

            Dim QUERY_kcxx As String = ""
            ' Stock is summed per bkid for this warehouse only; doubled quotes keep a name with an
            ' apostrophe inside the literal. For example, rows of 5 and 3 for one bkid give 库存数 8.
            ' The left join keeps products with no stock row, and their 库存数 is then null.
            QUERY_kcxx = "select bkid,sum(数量) as 数量 from book仓库 where 仓库 ='" & Replace(Cmbck.Text, "'", "''") & "' group by bkid"

            SQL_Find = SQL_Find & " from [bookinfo] left join (" & QUERY_kcxx & ")   book仓库 on bookinfo.bkid=book仓库.bkid  "
            ' When the status panel is hidden, stopped products are excluded.
            Wherestr = UC_find_windows_sp1.Get_SQLstr("", Cmbck.Text)
            If UC_find_windows_sp1.Pan_state.Visible = False Then Wherestr = Wherestr & " and [bookinfo].[停用] = false"

            If Wherestr <> "" Then
                ' The search conditions are wrapped in an IN subquery on bookinfo alone, so they
                ' never see the joined stock columns. WhereFlag is still False here, so " where "
                ' is used.
                Wherestr = "select bkid from bookinfo where " & Wherestr
                SQL_Find = SQL_Find & IIf(WhereFlag, " and ", " where ") & "[bookinfo].[bkid] in (" & Wherestr & ")"
                WhereFlag = True
            End If
            SQLStr = SQL_Find
            'Order by 字句
            If LOC_Str_default_DOC_FIND_Sort_Main <> "" And LOC_Str_default_DOC_FIND_Sort_Sec <> "" Then
                Select Case LOC_Str_default_DOC_FIND_Sort_Main
                    Case "库存数"
                        SQL_Find = SQL_Find & " order by [" & LOC_Str_default_DOC_FIND_Sort_Main & "] "
                    Case Else
                        SQL_Find = SQL_Find & " order by [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Main & "] "
                End Select
                If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SQL_Find = SQL_Find & " desc"


                Select Case LOC_Str_default_DOC_FIND_Sort_Sec
                    Case "库存数"
                        SQL_Find = SQL_Find & " , [" & LOC_Str_default_DOC_FIND_Sort_Sec & "] "
                    Case Else
                        SQL_Find = SQL_Find & " , [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Sec & "] "
                End Select

                If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SQL_Find = SQL_Find & " desc"
            Else
                ' Reached only when at most one key is set, so only one ORDER BY clause is ever
                ' appended.
                If LOC_Str_default_DOC_FIND_Sort_Main <> "" Then
                    Select Case LOC_Str_default_DOC_FIND_Sort_Main
                        Case "库存数"
                            SQL_Find = SQL_Find & " order by [" & LOC_Str_default_DOC_FIND_Sort_Main & "] "
                        Case Else
                            SQL_Find = SQL_Find & " order by [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Main & "] "
                    End Select
                    If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SQL_Find = SQL_Find & " desc"
                End If
                If LOC_Str_default_DOC_FIND_Sort_Sec <> "" Then
                    Select Case LOC_Str_default_DOC_FIND_Sort_Sec
                        Case "库存数"
                            SQL_Find = SQL_Find & " order by [" & LOC_Str_default_DOC_FIND_Sort_Sec & "] "
                        Case Else
                            SQL_Find = SQL_Find & " order by [bookinfo].[" & LOC_Str_default_DOC_FIND_Sort_Sec & "] "
                    End Select
                    If LOC_Str_default_DOC_FIND_Sort_Fx = "从大到小" Then SQL_Find = SQL_Find & " desc"
                End If
            End If

            ' Each Replace starts at position 1 and removes only the first match, comparing as
            ' text. This strips the three columns from the select list before the query runs.
            Dim strsql2 As String = Replace(SQL_Find.ToString, ", [停用]", "", 1, 1, CompareMethod.Text)
            strsql2 = Replace(strsql2.ToString, ",[拼音编号]", "", 1, 1, CompareMethod.Text)
            strsql2 = Replace(strsql2.ToString, ",[删除]", "", 1, 1, CompareMethod.Text)

            CNmain.RunSql(strsql2.ToString, rd)
            Dt = New DataTable
            Dt.Load(rd)

            ' Both columns go to ordinal 7, and the second insert pushes the first one right. The
            ' order becomes 库存数 (index 6), 库存下限 (7), 欠缺数量 (8).
            Dt.Columns.Add("欠缺数量", GetType(Decimal)).SetOrdinal(7)
            Dt.Columns.Add("库存下限", GetType(Decimal)).SetOrdinal(7)
            ' Zero defaults let the filters below compare numbers rather than DBNull for products
            ' with no limit row.
            For Each dr As DataRow In Dt.Rows
                dr("库存下限") = 0
                dr("欠缺数量") = 0
            Next

            ' Limits are limited by the same search condition as the main query, but without the
            ' stopped-product filter.
            Dim query_kcxx_1 As String = ""
            query_kcxx_1 = "select  [bkid], 库存下限 "
            query_kcxx_1 = query_kcxx_1 & " from bookckxx where 仓库='" & Replace(Cmbck.Text, "'", "''") & "'"
            SQL_Findbkid = UC_find_windows_sp1.Get_SQLstr("", Cmbck.Text)
            If SQL_Findbkid <> "" Then
                SQL_Findbkid = "select bkid from bookinfo where " & SQL_Findbkid
                query_kcxx_1 = query_kcxx_1 & " and bkid in (" & SQL_Findbkid & ")"
            End If

            CNmain.RunSql(query_kcxx_1, rd_kcxx_1)
            ' Each limit row scans every row of Dt, so the cost is limit rows times product rows.
            ' For example, limit 20 with stock 8 gives a shortfall of 12; with stock 25 the result
            ' is −5, so the shortfall stays 0.
            While (rd_kcxx_1.Read)

                For Each dr As DataRow In Dt.Rows
                    If dr("bkid") = rd_kcxx_1("bkid") Then
                        dr("库存下限") = rd_kcxx_1("库存下限")
                        Dim jq_sl As Decimal = dr("库存下限") - OC_DbFiledVal_Ret_DecimalVal(dr("库存数"))
                        dr("欠缺数量") = 0
                        If jq_sl > 0 Then dr("欠缺数量") = jq_sl
                    End If
                Next

            End While

            ' With both boxes checked, or neither, every row is kept. Only chkkcxx_disp_0 checked
            ' keeps rows whose limit is 0. Only chkkcxx_disp_not_0 checked keeps rows with a
            ' nonzero limit.
            If chkkcxx_disp_0.Checked = True And chkkcxx_disp_not_0.Checked = True Then

            Else

                If chkkcxx_disp_0.Checked = True Then
                    ' Removal runs from the last index down, so deleting a row never shifts an
                    ' unvisited row into the current index.
                    For K As Integer = Dt.Rows.Count - 1 To 0 Step -1
                        If Dt.Rows(K).Item("库存下限") <> 0 Then Dt.Rows.Remove(Dt.Rows(K))
                    Next
                End If
                If chkkcxx_disp_not_0.Checked = True Then
                    For K As Integer = Dt.Rows.Count - 1 To 0 Step -1
                        If Dt.Rows(K).Item("库存下限") = 0 Then Dt.Rows.Remove(Dt.Rows(K))
                    Next
                End If

            End If

            ' Keeps only products whose stock is below their limit.
            If chkonly_disp_low_kcxx.Checked = True Then
                For K As Integer = Dt.Rows.Count - 1 To 0 Step -1
                    If Dt.Rows(K).Item("欠缺数量") <= 0 Then Dt.Rows.Remove(Dt.Rows(K))
                Next
            End If

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' DoEvents lets the prompt paint before the grid work starts.
            Application.DoEvents()

            Dim Dttemp As New DataTable

            ' These properties must be set before the OC_ calls. Those calls run in order:
            ' numbering, the select column, the sum row, then binding to DGV.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            ' Gives "frmdoc_kcxx_ck.DGV", the same key used by the print and column-settings
            ' dialogs.
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_Dt_Add_No()

            CLass_Dgv.T_Add_Select = True

            CLass_Dgv.OC_Dt_Add_Select()

            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.OC_Dt_To_Dgv()

            ' Run after binding, because the grid's columns exist only from that point on.
            Call Check_Qx()

            If DGV.Rows.Count > 0 Then DGV.Focus()

            ' The 选取 column is shown only when the grid allows multi-select.
            DGV.Columns("选取").Visible = DGV.MultiSelect

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Prompt_Proc_Close()
            ' Both readers are closed whether the queries succeeded or failed.
            If IsNothing(rd) = False Then rd.Close()
            If IsNothing(rd_kcxx_1) = False Then rd_kcxx_1.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function

    Private Sub Check_Qx()

        ' Passes these cost columns and 库存数 to Set_DGV_YgQx as the display and edit column lists
        ' for the grid.
        Dim YG_NOY_DISP_dgvcols As String() = New String() {"进货折扣", "最后进货价", "成本单价"}
        Dim YG_NOY_edit_dgvcols As String() = New String() {"库存数"}
        Set_DGV_YgQx(DGV, YG_NOY_DISP_dgvcols, YG_NOY_edit_dgvcols)

        ' When the flag is 0, 批发折扣3 and 批发折扣4 are hidden; only the first column's existence is
        ' checked.
        If LOA_int_pfzk23_use_flag = 0 Then
            If Check_DGV_ColName_Exist_Flag(DGV, "批发折扣3") = True Then
                DGV.Columns("批发折扣3").Visible = False
                DGV.Columns("批发折扣4").Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' One handler serves four menu items and maps the clicked item to the action name that
    ''' DGV_Mouse_Right switches on.
    ''' </summary>
    Private Sub 复制商品编号ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 复制品名ToolStripMenuItem.Click, 复制条形码ToolStripMenuItem.Click, 查看商品ToolStripMenuItem.Click, 查看商品图片ToolStripMenuItem.Click
        Dim obj_name As String = ""
        Dim ERP_obj As ToolStripMenuItem = sender
        Select Case ERP_obj.Name
            Case 查看商品ToolStripMenuItem.Name
                obj_name = "查看商品"
            Case 复制品名ToolStripMenuItem.Name
                obj_name = "复制品名"
            Case 复制条形码ToolStripMenuItem.Name
                obj_name = "复制条形码"
            Case 查看商品图片ToolStripMenuItem.Name
                obj_name = "查看商品图片"
        End Select
        Call DGV_Mouse_Right(DGV, obj_name)
    End Sub
    ''' <summary>
    ''' Reads bkid, 品名 and 条形码 from the current row before branching, so the grid must have all
    ''' three columns.
    ''' </summary>
    Private Sub DGV_Mouse_Right(ByRef DGV As DataGridView, ByVal Object_Name As String)

        With DGV
            If IsNothing(.DataSource) Then Exit Sub
            If .CurrentRow Is Nothing Then Exit Sub
            Dim ID As Long = 0
            ID = .CurrentRow.Cells("bkid").Value
            Dim NH As String = ""
            NH = .CurrentRow.Cells("品名").Value.ToString
            Dim NO As String = ""
            NO = .CurrentRow.Cells("条形码").Value.ToString

            Select Case Object_Name
                Case "查看商品"
                    '查看商品事件
                    Dim frm2 As New Class_SP
                    frm2.OPEN_window_SP_Look(ID)

                Case "复制品名"
                    '复制品名事件
                    Clipboard.SetDataObject(NH)
                Case "复制条形码"
                    Clipboard.SetDataObject(NO)
                Case "查看商品图片"
                    Dim UC As New UC_imglist
                    UC.init(ID.ToString, "商品")
                    UC.look(0)
            End Select
        End With

    End Sub
    Private Sub 将当前选中行置为选取状态ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 将当前选中行置为选取状态ToolStripMenuItem.Click
        If DGV.SelectedRows Is Nothing Then Exit Sub
        For Each dgr As DataGridViewRow In DGV.SelectedRows
            dgr.Cells("选取").Value = True
        Next
    End Sub

    Private Sub 取消当前选中行的选取状态ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取消当前选中行的选取状态ToolStripMenuItem.Click
        If DGV.SelectedRows Is Nothing Then Exit Sub
        For Each dgr As DataGridViewRow In DGV.SelectedRows
            dgr.Cells("选取").Value = False
        Next
    End Sub
    '选取所有行ToolStripMenuItem1
    Private Sub 选取所有行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 选取所有行ToolStripMenuItem1.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = True
        Next
    End Sub

    Private Sub 反向选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 反向选取所有行ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            ' An empty or DBNull flag counts as unchecked and becomes True; any other value is
            ' inverted.
            If DGV.Rows(i).Cells("选取").Value Is Nothing Or DGV.Rows(i).Cells("选取").Value Is DBNull.Value Then
                DGV.Rows(i).Cells("选取").Value = True
            Else
                DGV.Rows(i).Cells("选取").Value = Not DGV.Rows(i).Cells("选取").Value
            End If
        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取消所有行的选取ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = False
        Next
    End Sub
    ''' <summary>
    ''' Performs the same action as the 查看商品 menu item for the current row.
    ''' </summary>
    Private Sub BtnLook_Click(sender As Object, e As EventArgs) Handles BtnLook.Click
        With DGV
            If IsNothing(.DataSource) Then Exit Sub
            If .CurrentRow Is Nothing Then Exit Sub
            Dim ID As Long = 0
            ID = .CurrentRow.Cells("bkid").Value
            Dim NH As String = ""
            NH = .CurrentRow.Cells("品名").Value.ToString
            Dim NO As String = ""
            NO = .CurrentRow.Cells("条形码").Value.ToString
            '查看商品事件
            Dim frm2 As New Class_SP
            frm2.OPEN_window_SP_Look(ID)
        End With
    End Sub
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        Dim Frm As New frmprndgv(DGV, Get_Tab_Dgv_Name, "商品信息", "")
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub
        ' The export button is enabled only when OC_Check_Ygqx grants "导出商品".
        Frm.btnoutxls.Enabled = WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("导出商品", False, "")
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        ' Opens the column-settings dialog at the mouse position. Check_Qx runs afterwards so the
        ' permission rules are applied again after any changes.
        Dim FRM As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)

        If FRM Is Nothing OrElse FRM.IsDisposed Then Exit Sub
        FRM.Left = MousePosition.X : FRM.Top = MousePosition.Y
        FRM.ShowDialog()
        FRM.Dispose()
        Call Check_Qx()
    End Sub
    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnCreat_jhd_Click(sender As Object, e As EventArgs) Handles btnCreat_jhd.Click
        Call Cread_Data()

    End Sub
    Private Sub Cread_Data()
        Dim Colname As String = "欠缺数量"
        ' Yes uses every grid row; No uses only rows whose 选取 flag is set.
        Dim ret As MsgBoxResult = MsgBox("选择的商品:" & vbCrLf & "是(Yes):所有商品" & vbCrLf & "否(No ):选中的商品" & vbCrLf & "取消(Cancel):返回", MsgBoxStyle.YesNoCancel)
        If ret = MsgBoxResult.Cancel Then Exit Sub
        Dim SPid() As Long = Nothing
        Dim SPNum() As Decimal = Nothing
        Dim selflag As Boolean = False
        Dim k As Integer = -1
        For Each dgr As DataGridViewRow In DGV.Rows
            selflag = OC_DbFiledVal_Ret_BooleanVal(dgr.Cells("选取").Value)
            ' And binds tighter than Or, so this reads as Yes Or (No And selected). Rows whose
            ' bkid converts to 0 are skipped.
            If ret = MsgBoxResult.Yes Or ret = MsgBoxResult.No And selflag = True Then
                If OC_DbFiledVal_Ret_IntegetVal(dgr.Cells("bkid").Value) <> 0 Then
                    k = k + 1
                    ' Both arrays grow together, so SPid(k) and SPNum(k) always describe the same
                    ' product. The quantity is the shortfall and can be 0.
                    ReDim Preserve SPid(k) : ReDim Preserve SPNum(k)
                    SPid(k) = dgr.Cells("bkid").Value
                    SPNum(k) = OC_DbFiledVal_Ret_DecimalVal(dgr.Cells(Colname).Value)
                End If
            End If
        Next
        If k = -1 Then MessageBox.Show("没有商品需要生成单据！") : Exit Sub
        Call Creat_New_Windows_jh_bh(SPid, SPNum, "")

    End Sub
    Private Sub btnchgxx_Click(sender As Object, e As EventArgs) Handles btnchgxx.Click
        If Cmbck.Text = "" Then MessageBox.Show("请先选择仓库") : Exit Sub

        ' The typed text must match an item in the combo, not just be non-empty.
        If Check_CMB_samp_strval(Cmbck, Cmbck.Text) = False Then MessageBox.Show("仓库不存在,请重新选择") : Exit Sub
        Dim ret As MsgBoxResult = MsgBox("选择需要修改下限的商品:" & vbCrLf & "是(Yes):所有商品" & vbCrLf & "否(No ):选中的商品" & vbCrLf & "取消(Cancel):返回", MsgBoxStyle.YesNoCancel)
        If ret = MsgBoxResult.Cancel Then Exit Sub

        Dim xxsl As Decimal = Nothing
        Dim strxxsl As String = InputBox("输入下限数量:", "输入下限数量")
        ' A cancelled or non-numeric entry ends the change before anything is written.
        If Not IsNumeric(strxxsl) Then Exit Sub
        xxsl = OC_DbFiledVal_Ret_DecimalVal(strxxsl)

        For Each dgr As DataGridViewRow In DGV.Rows
            Dim selflag As Boolean = False
            selflag = OC_DbFiledVal_Ret_BooleanVal(dgr.Cells("选取").Value)
            ' Uses the same Yes/No selection rule as Cread_Data; one call to chg_xx is made per
            ' row.
            If ret = MsgBoxResult.Yes Or ret = MsgBoxResult.No And selflag = True Then
                If OC_DbFiledVal_Ret_IntegetVal(dgr.Cells("bkid").Value) <> 0 Then
                    Call chg_xx(dgr.Cells("bkid").Value, Cmbck.Text, xxsl)
                End If
            End If
        Next
        ' The writes don't update the grid, so refreshing re-runs Find_sp.
        If MessageBox.Show("现在要刷新表格吗?", "刷新", MessageBoxButtons.YesNo) = DialogResult.Yes Then Find_sp()
    End Sub
    ''' <summary>
    ''' Works as an upsert: it updates the limit for bkid and the warehouse, and inserts a row if no
    ''' row was changed. On error it shows a message and returns False, and the caller's loop moves
    ''' on to the next row.
    ''' </summary>
    Private Function chg_xx(ByVal bkid As Long, ByVal ck As String, ByVal xxsl As Decimal) As Boolean
        Try
            Dim rows As Integer = 0
            CNmain.RunSql("update bookckxx set 库存下限=" & xxsl & " where bkid=" & bkid & " and 仓库='" & Replace(ck, "'", "''") & "'", rows)
            If rows = 0 Then
                CNmain.RunSql("insert into bookckxx (bkid,仓库,库存下限) values (" & bkid & ",'" & Replace(ck, "'", "''") & "'," & xxsl & ")")
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("设置商品在仓库中的下限数量失败!" & vbCrLf & ex.Message) : Return False
        End Try
    End Function

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip_sp.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Header and row-header clicks carry index −1 and are ignored.
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        Dim bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)

        ' Runs for a click on any cell, before the check for the 选取 column.
        If chkdoc_disp_kw.Checked = True And Me.Visible = True Then
            Call class_kw.disp_doc_kw(bkid)
        End If

        If DGV.Columns(e.ColumnIndex).Name <> "选取" Then Exit Sub

        If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) = True Then
            DGV.Rows(e.RowIndex).Cells("选取").Value = True
        Else
            DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
        End If

        Dim FlagVal As Boolean = DGV.Rows(e.RowIndex).Cells("选取").Value

        ' Clicking 选取 on the grid's last row copies its new value to every row, so that row works
        ' as a select-all toggle.
        If e.RowIndex = DGV.Rows.Count - 1 Then
            For k As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(k).Cells("选取").Value = FlagVal

            Next
        End If

    End Sub
    Private Sub DGV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                If DGV.CurrentRow Is Nothing Then Exit Sub
                ' Unlike a mouse click, the space bar leaves a DBNull flag unchanged instead of
                ' setting it to True.
                If DGV.CurrentRow.Cells("选取").Value Is DBNull.Value Then Exit Sub
                DGV.CurrentRow.Cells("选取").Value = Not DGV.CurrentRow.Cells("选取").Value
        End Select
    End Sub

End Class
