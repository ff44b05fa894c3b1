' Queries rows of table [供应商信息] into the grid DGV and lets the caller either pick rows or manage
' them. Every search goes through Find_gys. It builds the SELECT, picks the WHERE source named by
' Cur_Find_Type, and passes the reader to CLass_Dgv, which fills Dt and binds it to DGV.
' Set_Window_Work_State chooses between single pick, multi pick or browse mode. A pick copies
' codes and names into the parallel public arrays Select_gys_2 and Select_gysmc_2 and sets
' DialogResult OK. The batch-change menu items write straight to the table through CNmain.RunSql,
' then re-run the last search so the grid shows the new values.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmgys_Find

    ''' <summary>
    ''' Shared by every search, and later by header clicks and the post-delete call, so it always
    ''' refers to the grid as last filled by Find_gys.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New Text.StringBuilder
    Private Dt As New DataTable
    ''' <summary>
    ''' Category kind passed to the tree loader and to OC_Get_lb_Son so that only this kind's
    ''' categories are used.
    ''' </summary>
    Private Item_Type As String = "供应商"
    ''' <summary>
    ''' Parallel result arrays: element i of Select_gys_2 is a code and element i of Select_gysmc_2
    ''' is the name from the same grid row.
    ''' </summary>
    Public Select_gys_2() As String
    Public Select_gysmc_2() As String
    Private Sumcol_Text = "类别"
    ''' <summary>
    ''' Handed to CLass_Dgv with the sum-row settings; "应付款" is not a table column but the alias
    ''' computed in Find_gys's SELECT, so the two names must stay equal.
    ''' </summary>
    Private Sumcol_hjcols() As String = {"总金额", "已付款", "已预付", "总去零", "应付款"}

    ''' <summary>
    ''' Holds "sql", "tvlb" or "outform_in_sqlstr". The batch-change handlers pass it back to
    ''' Find_gys so the refresh uses the same search source as the last search.
    ''' </summary>
    Private Cur_Find_Type As String = "sql"
    ''' <summary>
    ''' True only while DGV has focus, so digit keys pick rows only from the grid and not while
    ''' typing in the search fields.
    ''' </summary>
    Private Dgv_Select_Focust_Flag As Boolean = False
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' Without the "查看供应商" right the form closes at once, and Exit Sub skips the
        ' menu-permission setup below.
        If Not OC_Check_Ygqx("查看供应商", True, "") Then
            Me.Close()
            Exit Sub
        End If
        从excel文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入供应商", False, "")
        从mdb文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入供应商", False, "")
        导出为mdb文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出供应商", False, "")
        导出为excel文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出供应商", False, "")


    End Sub
    ''' <summary>
    ''' "单选" gives one-row full-row selection confirmed by BtnSelect_gys_1. "多选" allows several rows
    ''' confirmed by BtnSelect_gys_2. Any other string shows add/delete and hides both pick buttons,
    ''' leaving grid selection and the tree panel unchanged. The function always returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Select Case _Work_State_str
            Case "单选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
            
                DGV.MultiSelect = False
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                BtnSelect_gys_1.Visible = True
                BtnSelect_gys_2.Visible = False
                lbselect_readme.Visible = True

                PanTv.Visible = False
                Splitter1.Width = 0

                ' The form shrinks by half the hidden tree panel's width, e.g. Width 900 with
                ' PanTv 200 becomes 800.
                Me.Width = Me.Width - PanTv.Width / 2
            Case "多选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
            
                DGV.MultiSelect = True
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                BtnSelect_gys_1.Visible = False
                BtnSelect_gys_2.Visible = True
                lbselect_readme.Visible = True
                PanTv.Visible = False
                Splitter1.Width = 0

                Me.Width = Me.Width - PanTv.Width / 2

            Case Else
                BtnAdd.Visible = True
                BtnDel.Visible = True
                BtnSelect_gys_1.Visible = False
                BtnSelect_gys_2.Visible = False
                BtnSelect_gys_1.Visible = False
                BtnSelect_gys_2.Visible = False
                lbselect_readme.Visible = False

        End Select

        Return True
    End Function

    Private Sub DGV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.GotFocus
        Dgv_Select_Focust_Flag = True
    End Sub

    Private Sub DGV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.LostFocus
        Dgv_Select_Focust_Flag = False
    End Sub
    ''' <summary>
    ''' F-keys call a button's handler only when that button is visible and enabled, so a mode that
    ''' hides a button also disables its shortcut.
    ''' </summary>
    Private Sub frmDoc_Find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim Select_Num As Integer = 0
        Select Case e.KeyCode
            Case Keys.F1    '查询
                If UC_find_windows_gys1.Enabled And UC_find_windows_gys1.Visible Then UC_find_windows_gys1.Txtbh.Focus()
            Case Keys.F2
                If BtnSelect_gys_1.Visible And BtnSelect_gys_1.Enabled Then BtnSelect_gys_1_Click(sender, e)
            Case Keys.F3
                If BtnSelect_gys_2.Visible And BtnSelect_gys_2.Enabled Then BtnSelect_gys_2_Click(sender, e)
            Case Keys.F5   '查询
                If BtnFind.Visible And BtnFind.Enabled Then BtnFind_Click(sender, e)
            Case Keys.F6   '查看供应商
                If BtnLook.Visible And BtnLook.Enabled Then BtnLook_Click(sender, e)
            Case Keys.F7   '增加
                If BtnAdd.Visible And BtnAdd.Enabled Then BtnAdd_Click(sender, e)
            Case Keys.F8   '删除
                If BtnDel.Visible And BtnDel.Enabled Then BtnDel_Click(sender, e)
        End Select
        ' The digit keys below act only when the grid holds focus.
        If Not Dgv_Select_Focust_Flag Then Exit Sub
       
        Select Case e.KeyCode
            Case Keys.D1, Keys.NumPad1
                Select_Num = 1
            Case Keys.D2, Keys.NumPad2
                Select_Num = 2
            Case Keys.D3, Keys.NumPad3
                Select_Num = 3
            Case Keys.D4, Keys.NumPad4
                Select_Num = 4
            Case Keys.D5, Keys.NumPad5
                Select_Num = 5
            Case Keys.D6, Keys.NumPad6
                Select_Num = 6
            Case Keys.D7, Keys.NumPad7
                Select_Num = 7
            Case Keys.D8, Keys.NumPad8
                Select_Num = 8
            Case Keys.D9, Keys.NumPad9
                Select_Num = 9
           
        End Select
        If Select_Num = 0 Then Exit Sub
        ' The last grid row is never a target: with 4 rows, keys 1 to 3 pick rows 0 to 2 and key 4
        ' is ignored.
        If DGV.Rows.Count - 1 < Select_Num Then Exit Sub
        DGV.CurrentCell = DGV.Rows(Select_Num - 1).Cells(0)
        ' Ret_sp runs in every mode, so a digit key also sets DialogResult in browse mode.
        Ret_sp()

    End Sub   '快捷键操作
    ''' <summary>
    ''' Each KeyDown this control raises runs a search from its criteria. Focus then moves to the
    ''' grid when it has more than one row; otherwise it returns to the control's Cur_Focus_Object.
    ''' </summary>
    Private Sub UC_find_windows_gys1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_find_windows_gys1.KeyDown
        Cur_Find_Type = "sql"
        Call Find_gys(Cur_Find_Type)
        If DGV.DataSource IsNot Nothing Then
            If DGV.Rows.Count > 1 Then

                DGV.Focus()

                Exit Sub
            End If
        End If
        Try
            ' Any exception from restoring focus is swallowed, so a failed focus never interrupts
            ' the search result.
            If Not IsNothing(UC_find_windows_gys1.Cur_Focus_Object) Then UC_find_windows_gys1.Cur_Focus_Object.Focus()
        Catch ex As Exception

        End Try

    End Sub   '查询窗口回车键
    ''' <summary>
    ''' The three cmbqk entries must match the cases in Find_gys's balance filter; the default "所有"
    ''' adds no condition.
    ''' </summary>
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call OC_Treeview_Load_lb(TVLB, Item_Type, Nothing)
        Call Fill_Uc_Find_windows_gys(UC_find_windows_gys1, True)
        cmbqk.Items.Clear()
        cmbqk.Items.Add("所有")
        cmbqk.Items.Add("已结清")
        cmbqk.Items.Add("未结清")
        cmbqk.Text = "所有"

    End Sub
    ''' <summary>
    ''' The key Me.Name &amp; "." &amp; DGV.Name matches T_table_Name in Find_gys, so the print form
    ''' and the grid helper use the same table name. Excel export inside it needs the "导出供应商" right.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Prn_Dgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "供应商信息", "")
        If Prn_Dgv Is Nothing OrElse Prn_Dgv.IsDisposed = True Then Exit Sub
        Prn_Dgv.btnoutxls.Enabled = OC_Check_Ygqx("导出供应商", False, "")
        Prn_Dgv.ShowDialog()
        Prn_Dgv.Dispose()
    End Sub
    Private Sub TVLB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TVLB.DoubleClick
       
        Cur_Find_Type = "tvlb"
        Find_gys(Cur_Find_Type)
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Cur_Find_Type = "sql"
        Find_gys(Cur_Find_Type)
    End Sub
    ''' <summary>
    ''' Outform_in_Sqlstr is a condition without the word "where", used as the WHERE body. The
    ''' search runs immediately, and the cmbqk balance filter is still appended after it.
    ''' </summary>
    Public Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, ByVal Find_btn_Hide_Flag As Boolean)

        If Find_btn_Hide_Flag Then
            BtnFind.Visible = False
            Pan_find.Visible = False
            PanTv.Visible = False
            Splitter1.Visible = False
            DGV.Left = 0
            DGV.Dock = DockStyle.Fill
        End If
        Cur_Find_Type = "outform_in_sqlstr"
        Find_gys(Cur_Find_Type, Outform_in_Sqlstr)

    End Sub


    ''' <summary>
    ''' The query is built in a fixed order: the column list, then the FROM clause, then a WHERE
    ''' taken from the chosen source, then the balance filter, then ORDER BY code. For
    ''' "outform_in_sqlstr" the progress prompt is neither shown nor closed, and the Finally block
    ''' applies the same test.
    ''' </summary>
    Private Sub Find_gys(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Strsql As String = ""
        Dim sqlread As OleDb.OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        Try

            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"

                Case Else
                    Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    Application.DoEvents()


            End Select


            SqlStr = New Text.StringBuilder
            SqlStr.Append("select [供应商编号],[供应商],[类别], [电话], [手机], [传真],[地址],[门店名称] as 所属门店")
            ' The computed payable is 总金额-已付款-已预付-总去零; for example 1000-600-300-50 gives 50.
            SqlStr.Append(",[总金额],[已付款],[已预付],[总去零],[总金额]-[已付款]-[已预付]-[总去零] as [应付款],[货款结算方式],[付款期限] ")
            SqlStr.Append(",[邮编],[Email],[http],qq,[开户行1],[帐号1],[开户行2],[帐号2],[税号],[供应商流水号]")
            SqlStr.Append(",[发货方式],[经营范围],[信用等级], [联系人1], [联系人职务1], [联系人电话1], [联系人手机1], [联系人qq1], [联系人email1], [联系人2], [联系人职务2], [联系人电话2], [联系人手机2], [联系人qq2], [联系人email2], [联系人3], [联系人职务3], [联系人电话3], [联系人手机3], [联系人qq3], [联系人email3]")

            SqlStr.Append(" from [供应商信息] ")
            Select Case Find_Type.ToLower
                Case "sql"
                    Strsql = UC_find_windows_gys1.Get_SQLstr
                Case "outform_in_sqlstr"
                    Strsql = Outform_in_Sqlstr

                Case Else
                    If TVLB.SelectedNode Is Nothing Then
                        Strsql = ""
                    Else
                        ' The list returned by OC_Get_lb_Son goes inside IN (...), so child
                        ' categories of the node also match. With no selected node the query has
                        ' no WHERE.
                        Strsql = " [类别] in (" & OC_Get_lb_Son(TVLB.SelectedNode.Text, Item_Type) & ")"
                    End If
            End Select


            If Not Strsql = "" Then
                SqlStr.Append(" where " & Strsql)
            End If
            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    ' The joiner depends on whether a WHERE was already written. With an empty
                    ' Strsql and "已结清", the filter itself starts the WHERE. A row with
                    ' 1000-600-300-100=0 then passes.
                    SqlStr.Append(IIf(Not Strsql = "", " and ", " where ") & " ([总金额]-[已付款]-[已预付]-[总去零]) = 0")
                Case "未结清"
                    SqlStr.Append(IIf(Not Strsql = "", " and ", " where ") & " ([总金额]-[已付款]-[已预付]-[总去零]) <>0 ")

            End Select
            SqlStr.Append(" order by [供应商编号] ")

            ' sqlread starts as Nothing and is handed to CLass_Dgv after this call. The Finally
            ' block closes it only if it is set.
            CNmain.RunSql(SqlStr.ToString, sqlread)


            ' Each search gets a new DataTable, and every T_ property is set before the OC_ calls.
            ' The OC_ calls run in order: fill the table, add the select column, add the sum row,
            ' bind to the grid.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = sqlread
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True '是否增加序号列
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' "选取" is the column that the multi-pick and delete handlers test for True. It is
            ' visible only when MultiSelect is on, i.e. in "多选" mode.
            DGV.Columns("选取").Visible = DGV.MultiSelect
            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If


            '设置DataGridView 付款期限 格式 
            DGV.Columns("付款期限").DefaultCellStyle.Format = OC_format_Num

        Catch ex As Exception
            ' Exit Sub inside Catch still runs Finally, so the reader is closed, the cursor is
            ' reset and the prompt is closed even after an error.
            MsgBox("查找供应商出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(sqlread) Then sqlread.Close()
            Me.Cursor = Cursors.Default
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Call Prompt_Proc_Close()

            End Select
        End Try

    End Sub

 

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Passes only the column index; CLass_Dgv acts on the grid and table it was given in
        ' Find_gys.
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Bound to both the button and a grid double-click. In either pick mode it returns the current
    ''' row; with both pick buttons hidden (browse mode) it opens the detail window instead.
    ''' </summary>
    Private Sub BtnSelect_gys_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_gys_1.Click, DGV.DoubleClick
        If BtnSelect_gys_1.Visible Or BtnSelect_gys_2.Visible Then
            Call Ret_sp()
        End If
        If Not BtnSelect_gys_1.Visible And Not BtnSelect_gys_2.Visible Then

            Call Look_Gys()
        End If
    End Sub

    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        Call DgvSelect.DgvSelect.DGV_CellMouseClick(DGV, sender, e)
    End Sub
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown

        Select Case e.KeyCode
            ' Enter takes the same path as a double-click; Space is passed on to DgvSelect.
            Case Keys.Enter
                BtnSelect_gys_1_Click(Me, Nothing)
            Case Keys.Space
                Call DgvSelect.DgvSelect.DGV_KeyDown(DGV, sender, e)

        End Select

    End Sub
 

    ''' <summary>
    ''' Scans every row and skips rows whose code is empty, so such rows are never returned. Each
    ''' checked row grows both arrays by one. For example, checked rows 0 and 3 give two-element
    ''' arrays at indices 0 and 1. With none checked, a message shows and the form stays open.
    ''' </summary>
    Private Sub BtnSelect_gys_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_gys_2.Click
        Dim i As Integer
        Dim Intflag As Integer = 0
        Dim Select_Key_Code As String = ""
        Dim Select_Key_Name As String = ""

       
        For i = 0 To DGV.Rows.Count - 1
            Select_Key_Code = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("供应商编号").Value)
            Select_Key_Name = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("供应商").Value)
            If Not Select_Key_Code = "" Then

                If DGV.Rows(i).Cells("选取").Value = True Then
                    ReDim Preserve Select_gys_2(Intflag), Select_gysmc_2(Intflag)
                    Select_gys_2(Intflag) = Select_Key_Code
                    Select_gysmc_2(Intflag) = Select_Key_Name
                    Intflag = Intflag + 1
                End If
            End If
        Next i
        If Intflag = 0 Then
            MsgBox("请先选择表格中的供应商！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
    ''' <summary>
    ''' Replaces both arrays with one-element arrays holding the current row's code and name.
    ''' </summary>
    Private Sub Ret_sp()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的供应商！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ReDim Select_gys_2(0), Select_gysmc_2(0)
        Select_gys_2(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("供应商编号").Value.ToString
        Select_gysmc_2(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("供应商").Value.ToString


        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        ' Only Temp_Del_Code is sent to Gys_Del.
        Dim Temp_Del_Code As String() = Nothing
        Dim Temp_Del_gysmc As String() = Nothing

        If MsgBox("您确认要删除这些选中的供应商吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim Cur_Gys As New Class_GYS

        Dim delflag As Boolean = False
        Dim Delindex As Integer = -1
      
        ' An upper bound of -1 makes both arrays empty, so they exist even when nothing is
        ' collected.
        ReDim Preserve Temp_Del_Code(Delindex), Temp_Del_gysmc(Delindex)
        ' Walks from Count-2 down to 0, skipping the last row. Going backward keeps the indices of
        ' rows not yet visited valid while RemoveAt shifts later rows.
        For Cur_index As Integer = DGV.Rows.Count - 2 To 0 Step -1

            If DGV.Rows(Cur_index).Cells("选取").Value = True Then
                Delindex = Delindex + 1
                ReDim Preserve Temp_Del_Code(Delindex), Temp_Del_gysmc(Delindex)
                Temp_Del_Code(Delindex) = DGV.Rows(Cur_index).Cells("供应商编号").Value.ToString
                Temp_Del_gysmc(Delindex) = DGV.Rows(Cur_index).Cells("供应商").Value.ToString
                DGV.Rows.RemoveAt(Cur_index)
                delflag = True
            End If
        Next
        ' When no row is checked, the current row alone is deleted.
        If delflag = False Then
            If Not DGV.CurrentRow Is Nothing Then
                Delindex = Delindex + 1
                ReDim Preserve Temp_Del_Code(Delindex), Temp_Del_gysmc(Delindex)
                Temp_Del_Code(Delindex) = DGV.CurrentRow.Cells("供应商编号").Value.ToString
                Temp_Del_gysmc(Delindex) = DGV.CurrentRow.Cells("供应商").Value.ToString
                DGV.Rows.Remove(DGV.CurrentRow)
                delflag = True


            End If

        End If

        Me.Cursor = Cursors.WaitCursor

        Cur_Gys.Gys_Del(Temp_Del_Code)
        ' Called after the rows are gone from the grid, so it works on the shortened grid.
        Call CLass_Dgv.OC_Dgv_XH_rewrite()
        Me.Cursor = Cursors.Default
        If delflag = True Then
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
        Else
            MsgBox("您还没有选中供应商，请点击表格选择供应商")
        End If
        Exit Sub

    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim Cur_Obj As New Class_GYS
        Call Cur_Obj.OPEN_window_GYS_Add()
        ' The category tree is reloaded after the add window closes; the grid is not re-queried.
        Call OC_Treeview_Load_lb(TVLB, Item_Type, Nothing)
    End Sub

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
       
        Look_Gys()

    End Sub
    ''' <summary>
    ''' With no current row the detail window opens with an empty code. A True return makes
    ''' Re_Read_gyslb reload the category lists, but the grid is not re-queried.
    ''' </summary>
    Private Sub Look_Gys()
       
        If DGV.CurrentRow Is Nothing Then
            Dim Cur_Obj As New Class_GYS

            Dim ret_Rewrite As Boolean = False
            ret_Rewrite = Cur_Obj.OPEN_window_GYS_Look("")
            If ret_Rewrite = True Then Call Re_Read_gyslb()
            Exit Sub
        End If
        Dim Cur_Obj_01 As New Class_GYS
        Dim ret_Rewrite_01 As Boolean = False
        ret_Rewrite_01 = Cur_Obj_01.OPEN_window_GYS_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("供应商编号").Value.ToString)
        If ret_Rewrite_01 = True Then Call Re_Read_gyslb()
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The dialog opens at the mouse position and is disposed once it closes.
        Dim Cur_DgvMenu As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        Cur_DgvMenu.Left = MousePosition.X
        Cur_DgvMenu.Top = MousePosition.Y
        Cur_DgvMenu.ShowDialog()
        Cur_DgvMenu.Dispose()

    End Sub

    Private Sub btntool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntool.Click
        ContextMenuStripChgLB.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 批量更改类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改类别ToolStripMenuItem.Click
        ' Continues only when DgvSelect_row_proc returns True. The update then runs for every row
        ' left in DGV, and the count reported is DGV.Rows.Count.
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "供应商", "供应商编号", True) Then
        Else
            Exit Sub
        End If
        Dim Cur_select_lb As New frmselect_lb
        If Not Cur_select_lb.Set_Window_Work_State("供应商") Then
            Cur_select_lb.Dispose()
            Exit Sub
        End If
        If Cur_select_lb.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Cur_select_lb.Dispose()
            Exit Sub
        End If

        For Cur_index = 0 To DGV.Rows.Count - 1
            ' Single quotes in the new value and in the code are doubled before being placed
            ' inside the SQL literals.
            CNmain.RunSql("update 供应商信息 set 类别='" & Replace(Cur_select_lb.cmblb.Text, "'", "''") & "' where 供应商编号='" & Replace(DGV.Rows(Cur_index).Cells("供应商编号").Value & "", "'", "''") & "'")
        Next
        Cur_select_lb.Dispose()
        MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个供应商被更改", MsgBoxStyle.Information)
        ' Re-runs the last kind of search so the grid shows the changed values.
        Call Find_gys(Cur_Find_Type)

    End Sub


    Private Sub 从excel文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从excel文件导入ToolStripMenuItem.Click
        Dim Cur_Gys As New Class_GYS
        ' A return of -1 skips the refresh; any other value reloads the category lists.
        If Not Cur_Gys.从文件导入供应商("Excel", True) = -1 Then
            Call Re_Read_gyslb()
        End If

    End Sub

    Private Sub 从mdb文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从mdb文件导入ToolStripMenuItem.Click

        Dim Cur_Gys As New Class_GYS
        If Not Cur_Gys.从文件导入供应商("mdb", True) = -1 Then
            Call Re_Read_gyslb()
        End If

    End Sub

    ''' <summary>
    ''' Remembers the search control's category text and the selected tree node text before
    ''' refilling. It restores the category only if the name is still in SysVal_Gyslb_name, and
    ''' reselects the node by text.
    ''' </summary>
    Private Sub Re_Read_gyslb()
        Call SysVal_read("供应商")
        Dim Old_lb_Name As String = UC_find_windows_gys1.CmbLb.Text
        Call Fill_Uc_Find_windows_gys(UC_find_windows_gys1, True)
        If Check_arr_samp_strval(SysVal_Gyslb_name, Old_lb_Name) Then
            UC_find_windows_gys1.CmbLb.Text = Old_lb_Name

        End If
        Dim Cur_Open_lb_name As String
        If TVLB.SelectedNode Is Nothing Then
            Cur_Open_lb_name = ""
        Else
            Cur_Open_lb_name = TVLB.SelectedNode.Text
        End If

        Call OC_Treeview_Load_lb(TVLB, "供应商", Nothing)
     
        Call OC_Treeview_Select_Text(TVLB, Cur_Open_lb_name)
    End Sub

    Private Sub 导出为mdb文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出为mdb文件ToolStripMenuItem.Click
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "供应商", "供应商编号", True) Then
        Else
            Exit Sub
        End If
        Dim Out_Num As Integer = -1
        Dim Str_Out(0) As String
        ' Collects the code of every grid row; Out_Num stays -1 only when the grid has no rows.
        For i As Integer = 0 To DGV.Rows.Count - 1
            Out_Num = Out_Num + 1
            ReDim Preserve Str_Out(Out_Num)
            Str_Out(Out_Num) = DGV.Rows(i).Cells("供应商编号").Value
        Next
        If Out_Num = -1 Then
            MessageBox.Show("没有符合条件的供应商需要导出！")
            Exit Sub
        End If
        Dim Cur_Gys As New Class_GYS
        Call Cur_Gys.导出供应商到MDB(Str_Out, True)
    End Sub

    Private Sub 导出为excel文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出为excel文件ToolStripMenuItem.Click

        ' Excel export goes through the print dialog, whose export button is already
        ' permission-gated.
        BtnPrn_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' When a search already filled the grid (e.g. through Set_Window_Findsql before showing), the
    ''' grid gets focus; otherwise the search control does.
    ''' </summary>
    Private Sub frmgys_Find_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not IsNothing(DGV.DataSource) Then
            If DGV.Rows.Count > 0 Then

                DGV.Focus()
                Exit Sub
            End If
        End If
        If Me.UC_find_windows_gys1.Visible = True Then Me.UC_find_windows_gys1.Focus()
    End Sub

    Private Sub 批量更改所属门店ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改所属门店ToolStripMenuItem.Click
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "供应商", "供应商编号", True) Then
        Else
            Exit Sub
        End If
        Dim Cur_select_lb As New frmselect_lb
        If Not Cur_select_lb.Set_Window_Work_State("供应商") Then
            Cur_select_lb.Dispose()
            Exit Sub
        End If
        ' The category selection form is reused for stores. Its category button is hidden and the
        ' combo is limited to the list filled by Fill_StoreName.
        Cur_select_lb.BtnLb_GEt.Visible = False
        Cur_select_lb.cmblb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        With Cur_select_lb
            Call Fill_StoreName(.cmblb, True, False, True)
        End With
     
        If Cur_select_lb.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Cur_select_lb.Dispose()
            Exit Sub
        End If

        For Cur_index = 0 To DGV.Rows.Count - 1
            CNmain.RunSql("update 供应商信息 set 门店名称='" & Replace(Cur_select_lb.cmblb.Text, "'", "''") & "' where 供应商编号='" & Replace(DGV.Rows(Cur_index).Cells("供应商编号").Value & "", "'", "''") & "'")
        Next
        Cur_select_lb.Dispose()
        MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个供应商被更改", MsgBoxStyle.Information)
        Call Find_gys(Cur_Find_Type)

    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only the right button reaches the shared right-click handler.
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If


    End Sub

    Private Sub 批量更改付款期限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改付款期限ToolStripMenuItem.Click
        Try
            If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "供应商", "供应商编号", True) Then
            Else
                Exit Sub
            End If
            ' Non-numeric input ends silently. A numeric value is converted to Long and written
            ' unquoted; for example "30" gives 付款期限=30.
            Dim inputstr As String = InputBox("输入新的付款期限 (单位:天)", "期限", "0")
            If Not IsNumeric(inputstr) Then
                Exit Sub
            End If
            Dim Qx_Val As Long = OC_DbFiledVal_Ret_LongVal(inputstr)
            If MessageBox.Show("确认要将选中供应商的付款期限更改为 : " & Qx_Val.ToString & " 天吗?", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            For Cur_index = 0 To DGV.Rows.Count - 1
                CNmain.RunSql("update 供应商信息 set 付款期限=" & Qx_Val.ToString & " where 供应商编号='" & Replace(DGV.Rows(Cur_index).Cells("供应商编号").Value & "", "'", "''") & "'")
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个供应商被更改", MsgBoxStyle.Information)
            Call Find_gys(Cur_Find_Type)
        Catch ex As Exception
            MessageBox.Show("更改失败!" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
