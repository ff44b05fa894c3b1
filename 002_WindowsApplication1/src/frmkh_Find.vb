' Lists customer records from the [客户信息] table in a grid, filtered by the search control, by the
' category tree, or by a condition handed in by another form, and acts either as a picker or as a
' management window. Set_Window_Work_State chooses the mode. In pick modes, the chosen codes and
' names go back to the caller through the public arrays Select_kh_2 and Select_khmc_2, and
' DialogResult is set to OK. In manage mode the form offers add, delete, import/export and bulk
' updates, each running SQL through CNmain. Every search goes through Find_kh. Cur_Find_Type
' remembers which source drove the last search, so bulk updates can re-run the same search
' afterwards.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL

Public Class frmkh_Find
    ''' <summary>
    ''' Shared by every Find_kh call, by header-click sorting and by row renumbering after a delete,
    ''' so it keeps the grid binding that the last search set up.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Rebuilt from scratch at the start of each Find_kh, so no condition carries over from a
    ''' previous search.
    ''' </summary>
    Dim SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Replaced by each search and then reassigned to the grid's DataSource once binding is done.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Item_Type As String = "客户"
    ''' <summary>
    ''' Parallel result arrays read by the caller after an OK dialog: index i of Select_kh_2 holds a
    ''' "客户编号" value and the same index of Select_khmc_2 holds the matching "客户" name. They stay
    ''' Nothing until a selection is made.
    ''' </summary>
    Public Select_kh_2() As String
    Public Select_khmc_2() As String
    ''' <summary>
    ''' Passed to CLass_Dgv for the summary row. Every name in Sumcol_hjcols must match a column
    ''' produced by the SELECT in Find_kh, including the computed [应收款].
    ''' </summary>
    Dim Sumcol_Text = "类别"
    Dim Sumcol_hjcols() As String = New String() {"总金额", "已收款", "已预收", "总去零", "应收款"}
    ''' <summary>
    ''' Holds "sql", "tvlb" or "outform_in_sqlstr" and is reused by the bulk-update handlers to
    ''' refresh the grid with the same kind of search.
    ''' </summary>
    Dim Cur_Find_Type As String = "sql"
    ''' <summary>
    ''' The digit shortcuts in the form's KeyDown handler act only while this is True, which is
    ''' while the grid has focus.
    ''' </summary>
    Dim Dgv_Select_Focust_Flag As Boolean = False
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' If the viewing permission check fails, the form closes from the constructor and the
        ' menu-enabling lines below never run.
        If OC_Check_Ygqx("查看客户", True, "") = False Then Me.Close() : Exit Sub

        从excel文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入客户", False, "")
        从mdb文件导入ToolStripMenuItem.Enabled = OC_Check_Ygqx("导入客户", False, "")
        导出为mdb文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出客户", False, "")
        导出为excel文件ToolStripMenuItem.Enabled = OC_Check_Ygqx("导出客户", False, "")

    End Sub
    ''' <summary>
    ''' Call this before the first search. In "单选" mode the grid allows one full-row selection; in
    ''' "多选" mode it allows several, and Find_kh makes the "选取" checkbox column visible from
    ''' DGV.MultiSelect. Any other string gives manage mode. The function always returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Select Case _Work_State_str
            Case "单选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
                DGV.MultiSelect = False
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                BtnSelect_kh_1.Visible = True
                BtnSelect_kh_2.Visible = False
                lbselect_readme.Visible = True


                PanTv.Visible = False
                Splitter1.Width = 0
                ' Both pick modes hide the tree panel and narrow the form by half the panel's
                ' width. For example, a 200-pixel panel makes the form 100 pixels narrower.
                Me.Width -= PanTv.Width / 2
            Case "多选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
                DGV.MultiSelect = True
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                BtnSelect_kh_1.Visible = False
                BtnSelect_kh_2.Visible = True
                lbselect_readme.Visible = True


                PanTv.Visible = False
                Splitter1.Width = 0
                Me.Width -= PanTv.Width / 2
            ' Manage mode leaves MultiSelect and SelectionMode as the designer set them.
            Case Else
                BtnAdd.Visible = True
                BtnDel.Visible = True
                BtnSelect_kh_1.Visible = False
                BtnSelect_kh_2.Visible = False
                BtnSelect_kh_1.Visible = False
                BtnSelect_kh_2.Visible = False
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
    ''' Function keys run a button's handler only when that button is visible and enabled, so the
    ''' shortcuts follow the current mode.
    ''' </summary>
    Private Sub frmDoc_Find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim int1 As Integer = 0

        Select Case e.KeyCode
            Case Keys.F1
                If UC_find_windows_kh1.Enabled = True And UC_find_windows_kh1.Visible = True Then UC_find_windows_kh1.Txtbh.Focus()
            Case Keys.F2
                If BtnSelect_kh_1.Visible = True And BtnSelect_kh_1.Enabled = True Then BtnSelect_kh_1_Click(sender, e)
            Case Keys.F3
                If BtnSelect_kh_2.Visible = True And BtnSelect_kh_2.Enabled = True Then BtnSelect_kh_2_Click(sender, e)
            Case Keys.F5
                If BtnFind.Visible = True And BtnFind.Enabled = True Then BtnFind_Click(sender, e)
            Case Keys.F6
                If BtnLook.Visible = True And BtnLook.Enabled = True Then BtnLook_Click(sender, e)
            Case Keys.F7
                If BtnAdd.Visible = True And BtnAdd.Enabled = True Then BtnAdd_Click(sender, e)
            Case Keys.F8
                If BtnDel.Visible = True And BtnDel.Enabled = True Then BtnDel_Click(sender, e)
        End Select

        ' While the grid has focus, digits 1–9 on either the main row or the numpad jump to that
        ' row and return it at once through Ret_sp.
        If Dgv_Select_Focust_Flag = False Then Exit Sub
        Select Case e.KeyCode
            Case Keys.D1, Keys.NumPad1
                int1 = 1
            Case Keys.D2, Keys.NumPad2
                int1 = 2
            Case Keys.D3, Keys.NumPad3
                int1 = 3
            Case Keys.D4, Keys.NumPad4
                int1 = 4
            Case Keys.D5, Keys.NumPad5
                int1 = 5
            Case Keys.D6, Keys.NumPad6
                int1 = 6
            Case Keys.D7, Keys.NumPad7
                int1 = 7
            Case Keys.D8, Keys.NumPad8
                int1 = 8
            Case Keys.D9, Keys.NumPad9
                int1 = 9
        End Select
        If int1 = 0 Then Exit Sub
        ' The last grid row is left out, as it is in BtnDel_Click. With 5 rows, keys 1–4 pick rows
        ' 0–3 and key 5 does nothing.
        If DGV.Rows.Count - 1 < int1 Then Exit Sub
        DGV.CurrentCell = DGV.Rows(int1 - 1).Cells(0)

        Ret_sp()
    End Sub
    ''' <summary>
    ''' Runs a full search each time the search control raises KeyDown. If the grid ends up with
    ''' more than one row, focus moves to the grid; otherwise focus goes back to the control's own
    ''' current field.
    ''' </summary>
    Private Sub UC_find_windows_kh1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_find_windows_kh1.KeyDown

        Cur_Find_Type = "sql"
        Find_kh(Cur_Find_Type)
        If DGV.DataSource IsNot Nothing Then
            If DGV.Rows.Count > 1 Then
                DGV.Focus()
                Exit Sub
            End If
        End If

        ' Any exception while restoring focus is ignored, so a failed focus call never interrupts
        ' searching.
        Try
            If IsNothing(UC_find_windows_kh1.Cur_Focus_Object) = False Then
                UC_find_windows_kh1.Cur_Focus_Object.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Both combo boxes start at "所有", which Find_kh treats as adding no extra condition.
    ''' </summary>
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        OC_Treeview_Load_lb(TVLB, Item_Type, Nothing)
        Fill_Uc_Find_windows_Kh(UC_find_windows_kh1, True)
        cmbqk.Items.Clear()
        cmbqk.Items.Add("所有")
        cmbqk.Items.Add("已结清")
        cmbqk.Items.Add("未结清")
        cmbqk.Items.Add("未结清且超出了欠款上限")
        cmbqk.Text = "所有"

        cmbdj_val_type.Items.Clear()
        cmbdj_val_type.Items.Add("所有")
        cmbdj_val_type.Items.Add("零售折扣")
        cmbdj_val_type.Items.Add("批发折扣1")
        cmbdj_val_type.Items.Add("批发折扣2")

        ' The two extra pricing options appear only when LOA_int_pfzk23_use_flag is 1. The bulk
        ' pricing dialog below uses the same test, so the two lists stay in step.
        If LOA_int_pfzk23_use_flag = 1 Then
            cmbdj_val_type.Items.Add("批发折扣3")
            cmbdj_val_type.Items.Add("批发折扣4")
        End If

        cmbdj_val_type.Text = "所有"

        ' Without the change permission, every bulk-update menu item is hidden rather than
        ' disabled.
        If OC_Check_Ygqx("更改客户", False, "") = False Then
            批量更改类别ToolStripMenuItem.Visible = False
            批量更改所属门店ToolStripMenuItem.Visible = False
            批量更改欠款期限ToolStripMenuItem.Visible = False
            批量更改欠款上限ToolStripMenuItem.Visible = False
            批量更改客户定价方式.Visible = False
            批量更改优先使用记忆的单价ToolStripMenuItem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the grid print/export dialog. The export-to-Excel menu item reuses this handler, and
    ''' the dialog's own Excel button follows the export permission.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmdgvprn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, Item_Type & "信息", "")

        ' The dialog's constructor may leave it disposed, in which case nothing is shown.
        If frmdgvprn Is Nothing OrElse frmdgvprn.IsDisposed = True Then
            Exit Sub
        End If
        frmdgvprn.btnoutxls.Enabled = OC_Check_Ygqx("导出客户", False, "")
        frmdgvprn.ShowDialog()
        frmdgvprn.Dispose()
    End Sub
    Private Sub TVLB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TVLB.DoubleClick
        Cur_Find_Type = "tvlb"
        Find_kh(Cur_Find_Type)
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Cur_Find_Type = "sql"
        Find_kh(Cur_Find_Type)
    End Sub
    ''' <summary>
    ''' Lets another form supply a WHERE condition without the word "where". The text is appended
    ''' verbatim after " where ", so it must be a valid condition on [客户信息] columns. When
    ''' Find_btn_Hide_Flag is True, all search UI is hidden and the grid fills the form.
    ''' </summary>
    Public Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, ByVal Find_btn_Hide_Flag As Boolean)

        If Find_btn_Hide_Flag = True Then
            BtnFind.Visible = False
            Pan_find.Visible = False

            PanTv.Visible = False
            Splitter1.Visible = False
            DGV.Left = 0
            DGV.Dock = DockStyle.Fill
        End If

        Cur_Find_Type = "outform_in_sqlstr"
        Find_kh(Cur_Find_Type, Outform_in_Sqlstr)

    End Sub
    ''' <summary>
    ''' Builds one SELECT over [客户信息], takes the base condition from the source named by Find_Type,
    ''' ANDs on the two combo filters, sorts by code, runs the query and binds the reader to DGV
    ''' through CLass_Dgv. It exits before doing anything when QEM_NORLEREL_msf_no_dispdata("kh")
    ''' returns False.
    ''' </summary>
    Public Sub Find_kh(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

        If QEM_NORLEREL_msf_no_dispdata("kh") = False Then Exit Sub

        Dim Srt2 As String = ""
        Dim r As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The progress prompt is skipped for external-condition searches. The Finally block
            ' uses the same test to close it, so the two Select Case blocks must stay paired.
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else

                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    Application.DoEvents()

            End Select

            SqlStr = New System.Text.StringBuilder

            SqlStr.Append("select [客户编号],[客户],[类别], [电话], [手机], [传真],[地址],门店名称 as 所属门店")
            ' [应收款] is derived in SQL. For example, 总金额 1000, 已收款 600, 已预收 100 and 总去零 5 give 295.
            SqlStr.Append(",[总金额],[已收款],[已预收],[总去零],[总金额]-[已收款]-[已预收]-[总去零] as [应收款],[货款结算方式],[欠款上限],[欠款期限] ")
            SqlStr.Append(",[邮编],[Email],[http],qq,[开户行1],[帐号1],[开户行2],[帐号2],[税号],[客户流水号]")
            SqlStr.Append(",[发货方式],[经营范围],[信用等级],[单价取值],[优先使用记忆的单价], [联系人1], [联系人职务1], [联系人电话1], [联系人手机1], [联系人qq1], [联系人email1], [联系人2], [联系人职务2], [联系人电话2], [联系人手机2], [联系人qq2], [联系人email2], [联系人3], [联系人职务3], [联系人电话3], [联系人手机3], [联系人qq3], [联系人email3]")


            SqlStr.Append(" from [客户信息] ")

            ' "sql" takes its condition from the search control. "outform_in_sqlstr" uses the
            ' parameter. Any other value, in practice "tvlb", builds an IN list from the selected
            ' tree node through OC_Get_lb_Son; with no node selected, no base condition is added.
            Select Case Find_Type.ToLower

                Case "sql"
                    '构造Sql语句
                    Srt2 = UC_find_windows_kh1.Get_SQLstr()
                Case "outform_in_sqlstr"
                    Srt2 = Outform_in_Sqlstr
                Case Else
                    If TVLB.SelectedNode Is Nothing Then
                        Srt2 = ""
                    Else
                        Srt2 = " [类别] in (" & OC_Get_lb_Son(TVLB.SelectedNode.Text, Item_Type) & ")"
                    End If
            End Select

            ' Where_Flag makes the first condition start with " where " and every later one start
            ' with " and ". For example, a tree condition plus 批发折扣1 gives "where [类别] in (...)
            ' and [单价取值] = '批发折扣1'".
            Dim Where_Flag As Boolean = False

            If Srt2 <> "" Then
                SqlStr.Append(" where " & Srt2)
                Where_Flag = True
            End If

            If cmbdj_val_type.Text <> "所有" Then
                ' Doubling single quotes keeps the combo text inside the SQL string literal.
                SqlStr.Append(IIf(Where_Flag = True, " and ", " where ") & " [单价取值] = '" & Replace(cmbdj_val_type.Text, "'", "''") & "'")
                Where_Flag = True
            End If

            ' Each balance filter repeats the [应收款] expression, because a column alias cannot be
            ' used in WHERE. With a balance of 295 and a 欠款上限 of 200, the last option includes the
            ' row.
            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    SqlStr.Append(IIf(Where_Flag = True, " and ", " where ") & " ([总金额]-[已收款]-[已预收]-[总去零]) = 0")
                Case "未结清"
                    SqlStr.Append(IIf(Where_Flag = True, " and ", " where ") & " ([总金额]-[已收款]-[已预收]-[总去零]) <>0 ")
                Case "未结清且超出了欠款上限"
                    SqlStr.Append(IIf(Where_Flag = True, " and ", " where ") & " ([总金额]-[已收款]-[已预收]-[总去零]) > [欠款上限]")
            End Select
            SqlStr.Append(" order by [客户编号] ")
            ' r is handed in empty and is afterwards treated as the open reader, so it is closed
            ' in Finally whether or not binding succeeds.
            CNmain.RunSql(SqlStr.ToString, r)

            ' A fresh DataTable and the full set of T_ properties are assigned before the four OC_
            ' calls, which run in this order: fill, add the select column, add the summary row,
            ' bind to the grid. The "选取" column used below and by the selection handlers must
            ' exist after these calls.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = r
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            ' The checkbox column is shown only when the grid allows multiple selection, which is
            ' in "多选" mode.
            DGV.Columns("选取").Visible = DGV.MultiSelect
            Dt = DGV.DataSource
            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If
        Catch ex As Exception
            ' Any failure is reported in a message box. The cursor is still reset and the prompt
            ' still closed in Finally.
            MsgBox("查找" & Item_Type & "出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(r) = False Then
                r.Close()
            End If

            Me.Cursor = Cursors.Default


            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else

                    Prompt_Proc_Close()

            End Select

        End Try


    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)

    End Sub
    ''' <summary>
    ''' Shared by the select button and grid double-click. In either pick mode it returns only the
    ''' current row, so a double-click in "多选" mode replaces the result arrays with one entry. In
    ''' manage mode it opens the detail view.
    ''' </summary>
    Private Sub BtnSelect_kh_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSelect_kh_1.Click, DGV.DoubleClick
        If BtnSelect_kh_1.Visible = True Or BtnSelect_kh_2.Visible = True Then
            Ret_sp()
        End If
        If BtnSelect_kh_1.Visible = False And BtnSelect_kh_2.Visible = False Then Look_kh()
    End Sub
    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        DGVSelect.DGV_CellMouseClick(DGV, sender, e)
    End Sub

    ''' <summary>
    ''' Select Case stops at the first match, so Enter runs only the selection, and only Space
    ''' reaches DGVSelect.DGV_KeyDown.
    ''' </summary>
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode

            Case Keys.Enter
                BtnSelect_kh_1_Click(Me, Nothing)
            Case Keys.Enter, Keys.Space
                DGVSelect.DGV_KeyDown(DGV, sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Scans every row, skips rows whose code is empty, and collects the checked ones. The arrays
    ''' are resized at each hit, so they end with exactly IX elements. If rows 2 and 5 are checked,
    ''' index 0 holds row 2 and index 1 holds row 5. With nothing checked, DialogResult is left
    ''' unset and the form stays open.
    ''' </summary>
    Private Sub BtnSelect_kh_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_kh_2.Click
        Dim IX As Integer = 0
        Dim s1 As String = ""
        Dim s2 As String = ""
        For I As Integer = 0 To DGV.Rows.Count - 1
            s1 = OC_DbFiledVal_Ret_StrVal(DGV.Rows(I).Cells("客户编号").Value)
            s2 = OC_DbFiledVal_Ret_StrVal(DGV.Rows(I).Cells("客户").Value)
            If s1 <> "" Then
                If DGV.Rows(I).Cells("选取").Value = True Then
                    ReDim Preserve Select_kh_2(IX), Select_khmc_2(IX)
                    Select_kh_2(IX) = s1
                    Select_khmc_2(IX) = s2
                    IX += 1
                End If
            End If
        Next
        If IX = 0 Then
            MsgBox("请先选择表格中的客户！", MsgBoxStyle.Information)
            Exit Sub
        End If

        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Returns the current row as one-element result arrays; ReDim drops any earlier selection.
    ''' </summary>
    Private Sub Ret_sp()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的客户！", MsgBoxStyle.Information)
            Exit Sub
        End If

        ReDim Select_kh_2(0)
        ReDim Select_khmc_2(0)
        Select_kh_2(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("客户编号").Value.ToString
        Select_khmc_2(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("客户").Value.ToString


        ' Setting DialogResult closes a modal dialog and hands control back to the caller.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Collects the codes of checked rows, removing each from the grid as it goes. If none are
    ''' checked, it falls back to the current row. It then deletes the codes through Class_Kh.KH_Del
    ''' and renumbers the grid.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click


        If MsgBox("您确认要删除这些选中的" & Item_Type & "吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim Class_Item As New Class_Kh
        Dim Flag As Boolean = False

        Dim Item_Name() As String = New String() {}
        Dim Item_khmc() As String = New String() {}

        Dim Ix As Integer = -1

        ' Walking backwards keeps the indexes of rows not yet visited valid after RemoveAt. With
        ' rows 1 and 3 checked, row 3 is removed first, so row 1 is still at index 1. The start at
        ' Rows.Count - 2 skips the last row.
        For I As Integer = DGV.Rows.Count - 2 To 0 Step -1

            If DGV.Rows(I).Cells("选取").Value = True Then
                Ix += 1
                ReDim Preserve Item_Name(Ix)
                Item_Name(Ix) = DGV.Rows(I).Cells("客户编号").Value.ToString

                ReDim Preserve Item_khmc(Ix)
                Item_khmc(Ix) = DGV.Rows(I).Cells("客户").Value.ToString
                DGV.Rows.RemoveAt(I)

                Flag = True
            End If
        Next
        If Flag = False Then
            If DGV.CurrentRow IsNot Nothing Then
                Ix += 1

                ReDim Preserve Item_Name(Ix)
                Item_Name(Ix) = DGV.CurrentRow.Cells("客户编号").Value.ToString

                ReDim Preserve Item_khmc(Ix)
                Item_khmc(Ix) = DGV.CurrentRow.Cells("客户").Value.ToString
                DGV.Rows.Remove(DGV.CurrentRow)
                Flag = True
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        Class_Item.KH_Del(Item_Name)

        ' Renumbers the sequence column after rows were removed directly from the grid, without
        ' running a new search.
        CLass_Dgv.OC_Dgv_XH_rewrite()
        Me.Cursor = Cursors.Default
        If Flag = True Then
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
        Else
            MsgBox("您还没有选中" & Item_Type & "，请点击表格选择" & Item_Type, MsgBoxStyle.OkOnly)
        End If
    End Sub
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        Dim Class_Item As New Class_Kh
        Class_Item.OPEN_window_KH_Add()

        ' The tree is reloaded so that categories created in the add window appear, but the grid
        ' is not searched again.
        OC_Treeview_Load_lb(TVLB, Item_Type, Nothing)


    End Sub
    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        Look_kh()
    End Sub
    ''' <summary>
    ''' Opens the detail window for the current row's code, or with an empty code when no row is
    ''' current. A True result triggers Re_Read_Khlb to refresh the category lists.
    ''' </summary>
    Private Sub Look_kh()
        If DGV.CurrentRow Is Nothing Then
            Dim Class_Item As New Class_Kh
            If Class_Item.OPEN_window_KH_Look("") = True Then
                Re_Read_Khlb()
            End If

        Else
            Dim Class_Item As New Class_Kh
            If Class_Item.OPEN_window_KH_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("客户编号").Value.ToString) = True Then
                Re_Read_Khlb()
            End If

        End If
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fdgvm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        fdgvm.Left = MousePosition.X
        fdgvm.Top = MousePosition.Y
        fdgvm.ShowDialog()
        fdgvm.Dispose()
    End Sub
    Private Sub btntool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntool.Click
        ContextMenuStripChgLB.Show(MousePosition.X, MousePosition.Y)
    End Sub
    ''' <summary>
    ''' The bulk handlers share one pattern: a DgvSelect_row_proc gate, a value chosen in
    ''' frmselect_lb, one UPDATE on 客户信息 per grid row keyed by 客户编号, a count message, and then
    ''' Find_kh with Cur_Find_Type to refresh.
    ''' </summary>
    Private Sub 批量更改类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改类别ToolStripMenuItem.Click
        If DgvSelect.DgvSelect_row_proc(DGV, Item_Type, "客户编号", True) = False Then Exit Sub

        Dim frlb As New frmselect_lb
        If frlb.Set_Window_Work_State(Item_Type) = False Then
            frlb.Dispose()
            Exit Sub
        End If

        If frlb.ShowDialog = Windows.Forms.DialogResult.Cancel Then frlb.Dispose() : Exit Sub

        ' Appending "" turns a Nothing cell into an empty string before Replace doubles any
        ' quotes.
        For I As Integer = 0 To DGV.Rows.Count - 1
            CNmain.RunSql("update " & Item_Type & "信息 set 类别='" & Replace(frlb.cmblb.Text, "'", "''") & "' where " & Item_Type & "编号='" & Replace(DGV.Rows(I).Cells("客户编号").Value & "", "'", "''") & "'")
        Next
        frlb.Dispose()
        ' The reported count is the grid's row count at that moment.
        MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个" & Item_Type & "被更改", MsgBoxStyle.Information)

        Find_kh(Cur_Find_Type)
    End Sub

    Private Sub 从excel文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从excel文件导入ToolStripMenuItem.Click
        Dim Class_Item As New Class_Kh
        ' A return value of -1 means nothing is refreshed; any other value reloads the category
        ' lists.
        If Class_Item.从文件导入客户("Excel", True) <> -1 Then
            Re_Read_Khlb()
        End If
    End Sub
    Private Sub 从mdb文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从mdb文件导入ToolStripMenuItem.Click

        Dim Class_Item As New Class_Kh

        If Class_Item.从文件导入客户("mdb", True) <> -1 Then

            Re_Read_Khlb()
        End If
    End Sub

    ''' <summary>
    ''' The current search-control category and tree node are captured before refilling. The
    ''' category is restored only if it still appears in SysVal_Khlb_name, and the node is
    ''' reselected by its text.
    ''' </summary>
    Private Sub Re_Read_Khlb()


        SysVal_read("客户")

        Dim lbmc As String = UC_find_windows_kh1.CmbLb.Text
        Fill_Uc_Find_windows_Kh(UC_find_windows_kh1, True)
        If Check_arr_samp_strval(SysVal_Khlb_name, lbmc) = True Then
            UC_find_windows_kh1.CmbLb.Text = lbmc
        End If

        If TVLB.SelectedNode Is Nothing Then
            lbmc = ""
        Else
            lbmc = TVLB.SelectedNode.Text
        End If

        OC_Treeview_Load_lb(TVLB, "客户", Nothing)

        OC_Treeview_Select_Text(TVLB, lbmc)


    End Sub
    Private Sub 导出为mdb文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出为mdb文件ToolStripMenuItem.Click

        If DgvSelect.DgvSelect_row_proc(DGV, "客户", "客户编号", True) = False Then Exit Sub

        Dim Ix3 As Integer = -1

        ' Starts with one element, but ReDim Preserve resets the size on every pass. Ix3 stays -1
        ' only when the grid has no rows.
        Dim Arr_kh() As String = New String(0) {}
        For I2 As Integer = 0 To DGV.Rows.Count - 1
            Ix3 += 1
            ReDim Preserve Arr_kh(Ix3)
            Arr_kh(Ix3) = DGV.Rows(I2).Cells("客户编号").Value
        Next
        If Ix3 = -1 Then
            MessageBox.Show("没有符合条件的客户需要导出！")
            Exit Sub
        End If
        Dim Class_khs As New Class_Kh
        Class_khs.导出客户到MDB(Arr_kh, True)

    End Sub

    Private Sub 导出为excel文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出为excel文件ToolStripMenuItem.Click
        BtnPrn_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' If a search already bound rows before the form was shown, for example through
    ''' Set_Window_Findsql, the grid gets focus; otherwise the search control does.
    ''' </summary>
    Private Sub frmkh_Find_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If IsNothing(DGV.DataSource) = False Then
            If DGV.Rows.Count > 0 Then
                DGV.Focus()

                Exit Sub
            End If
        End If

        If UC_find_windows_kh1.Visible = True Then UC_find_windows_kh1.Focus()
    End Sub

    Private Sub BtnPrnbq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnbq.Click

        If DgvSelect.DgvSelect_row_proc(DGV, "客户", "客户编号", True) = False Then Exit Sub

        ' Prints customer labels from the grid with the layout file held in LOC_Str_PrnFile_khbq.
        Prn_Dj(DGV, "客户标签", "", False, LOC_Str_PrnFile_khbq)

    End Sub

    Private Sub 批量更改所属门店ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改所属门店ToolStripMenuItem.Click
        If DgvSelect.DgvSelect_row_proc(DGV, "客户", "客户编号", True) = False Then Exit Sub

        Dim frlb As New frmselect_lb
        If frlb.Set_Window_Work_State("客户") = False Then
            frlb.Dispose()
            Exit Sub
        End If
        ' The combo is refilled with store names and set to DropDownList, so only a listed store
        ' can be written.
        frlb.BtnLb_GEt.Visible = False
        frlb.cmblb.DropDownStyle = ComboBoxStyle.DropDownList
        Fill_StoreName(frlb.cmblb, True, False, True)
        If frlb.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        For I As Integer = 0 To DGV.Rows.Count - 1
            CNmain.RunSql("update " & Item_Type & "信息 set 门店名称='" & Replace(frlb.cmblb.Text, "'", "''") & "' where " & Item_Type & "编号='" & Replace(DGV.Rows(I).Cells("客户编号").Value & "", "'", "''") & "'")
        Next
        MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个" & Item_Type & "被更改", MsgBoxStyle.Information)

        Find_kh(Cur_Find_Type)
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric entry, including the empty string that a cancelled InputBox returns, exits
    ''' without changes. The value is formatted with LOA_Str_dj_xsd before being put into the SQL,
    ''' and any error is shown as a failed change.
    ''' </summary>
    Private Sub 批量更改欠款上限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改欠款上限ToolStripMenuItem.Click

        Try
            If DgvSelect.DgvSelect_row_proc(DGV, "客户", "客户编号", True) = False Then Exit Sub
            Dim s1 As String = ""

            s1 = InputBox("请输入新的欠款上限(元):", "欠款上限")
            If IsNumeric(s1) = False Then Exit Sub
            Dim dec As Decimal
            dec = OC_DbFiledVal_Ret_DecimalVal(s1)
            For I As Integer = 0 To DGV.Rows.Count - 1
                CNmain.RunSql("update " & Item_Type & "信息 set 欠款上限=" & dec.ToString(LOA_Str_dj_xsd) & " where " & Item_Type & "编号='" & Replace(DGV.Rows(I).Cells("客户编号").Value & "", "'", "''") & "'")
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个" & Item_Type & "被更改", MsgBoxStyle.Information)


            Find_kh(Cur_Find_Type)
        Catch ex As Exception
            MessageBox.Show("更改失败!" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the credit limit, but the day count is parsed as Int64 and written with plain
    ''' ToString.
    ''' </summary>
    Private Sub 批量更改欠款期限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改欠款期限ToolStripMenuItem.Click
        Try
            If DgvSelect.DgvSelect_row_proc(DGV, "客户", "客户编号", True) = False Then Exit Sub
            Dim s1 As String = ""

            s1 = InputBox("请输入新的欠款期限(天):", "欠款期限")
            If IsNumeric(s1) = False Then Exit Sub
            Dim dec As Int64
            dec = OC_DbFiledVal_Ret_LongVal(s1)
            For I As Integer = 0 To DGV.Rows.Count - 1
                CNmain.RunSql("update " & Item_Type & "信息 set 欠款期限=" & dec.ToString() & " where " & Item_Type & "编号='" & Replace(DGV.Rows(I).Cells("客户编号").Value & "", "'", "''") & "'")
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个" & Item_Type & "被更改", MsgBoxStyle.Information)


            Find_kh(Cur_Find_Type)
        Catch ex As Exception
            MessageBox.Show("更改失败!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers the same pricing options as cmbdj_val_type except "所有", including the same flag test
    ''' for the extra two, and writes the chosen text to 单价取值.
    ''' </summary>
    Private Sub 批量更改客户定价方式_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改客户定价方式.Click

        If DgvSelect.DgvSelect_row_proc(DGV, Item_Type, "客户编号", True) = False Then Exit Sub

        Dim frlb As New frmselect_lb
        If frlb.Set_Window_Work_State(Item_Type) = False Then
            frlb.Dispose()
            Exit Sub
        End If
        frlb.BtnLb_GEt.Visible = False
        frlb.cmblb.DropDownStyle = ComboBoxStyle.DropDownList
        frlb.cmblb.Items.Clear()
        frlb.cmblb.Items.Add("零售折扣")
        frlb.cmblb.Items.Add("批发折扣1")
        frlb.cmblb.Items.Add("批发折扣2")

        If LOA_int_pfzk23_use_flag = 1 Then
            frlb.cmblb.Items.Add("批发折扣3")
            frlb.cmblb.Items.Add("批发折扣4")
        End If
        If frlb.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        For I As Integer = 0 To DGV.Rows.Count - 1
            CNmain.RunSql("update " & Item_Type & "信息 set 单价取值='" & Replace(frlb.cmblb.Text, "'", "''") & "' where " & Item_Type & "编号='" & Replace(DGV.Rows(I).Cells("客户编号").Value & "", "'", "''") & "'")
        Next
        MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个" & Item_Type & "被更改", MsgBoxStyle.Information)

        Find_kh(Cur_Find_Type)
    End Sub

    Private Sub 批量更改优先使用记忆的单价ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改优先使用记忆的单价ToolStripMenuItem.Click
        If DgvSelect.DgvSelect_row_proc(DGV, Item_Type, "客户编号", True) = False Then Exit Sub

        Dim frlb As New frmselect_lb
        If frlb.Set_Window_Work_State(Item_Type) = False Then
            frlb.Dispose()
            Exit Sub
        End If
        frlb.BtnLb_GEt.Visible = False
        frlb.cmblb.DropDownStyle = ComboBoxStyle.DropDownList
        frlb.cmblb.Items.Clear()
        frlb.cmblb.Items.Add("优先使用记忆的单价")
        frlb.cmblb.Items.Add("不使用记忆的单价")
        If frlb.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' The two-option choice is stored as "是" or "否" rather than as the displayed text.
        Dim Str_val As String = IIf(frlb.cmblb.Text = "优先使用记忆的单价", "是", "否")
        For I As Integer = 0 To DGV.Rows.Count - 1
            CNmain.RunSql("update " & Item_Type & "信息 set 优先使用记忆的单价='" & Str_val & "' where " & Item_Type & "编号='" & Replace(DGV.Rows(I).Cells("客户编号").Value & "", "'", "''") & "'")
        Next
        MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个" & Item_Type & "被更改", MsgBoxStyle.Information)

        Find_kh(Cur_Find_Type)
    End Sub
End Class
