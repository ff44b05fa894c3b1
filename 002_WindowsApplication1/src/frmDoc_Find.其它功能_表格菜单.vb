' Implements the table-menu and grid actions of the product search form: export, import, batch
' edits, label printing, row checking and context-menu commands on the product grid DGV. Most
' actions read the product key from each row's bkid column and the check state from its 选取 column.
' Select_Sp_Proc asks whether to act on all rows or only checked ones, and New_Doc_Tool trims DGV
' in place to the chosen rows before a batch tool opens. After an import, Re_Read_splb reloads the
' category lists so they show the new data. Option Compare Text makes the file's string
' comparisons case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Partial Public Class frmDoc_Find
    Inherits System.Windows.Forms.Form

    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        ' The grid settings dialog opens at the mouse position, and Check_Qx runs only after it
        ' has been closed and disposed.
        Dim frm As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Left = Control.MousePosition.X
        frm.Top = Control.MousePosition.Y
        frm.ShowDialog()
        Call frm.Dispose()
        Call Check_Qx()
    End Sub
    Private Sub btntool_Click(sender As System.Object, e As System.EventArgs) Handles btntool.Click
        Me.ContextMenuStripTool.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub


    ''' <summary>
    ''' Returns -1 when the grid has no rows, showing a message only if Prompt_Flag is set;
    ''' otherwise returns the chooser's DialogResult as an Integer. Callers read 1 (OK) as all rows,
    ''' 2 (Cancel) as abort, and any other value as checked rows only.
    ''' </summary>
    Private Function Select_Sp_Proc(Prompt_Flag As Boolean) As Integer
        If DGV.Rows Is Nothing Then
            If Prompt_Flag = True Then
                MessageBox.Show("请先在表格中查询出商品!")
            End If
            Return -1
        Else
            If DGV.Rows.Count = 0 Then
                If Prompt_Flag = True Then
                    MessageBox.Show("请先在表格中查询出商品!")
                End If
                Return -1
            End If
        End If
        Dim frm As Frmselect_window = New Frmselect_window()
        frm.btnall.Text = "所有商品"
        frm.btnselect.Text = "选中的商品"
        Dim Ret As Integer = frm.ShowDialog()
        Call frm.Dispose()
        Return Ret
    End Function
    Private Sub 导出为mdb文件ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 导出为mdb文件ToolStripMenuItem.Click
        Dim Cls_Flag As Integer = Select_Sp_Proc(True)
        ' -1 means the grid was empty and 2 means the user cancelled; both end the export.
        If Cls_Flag = 2 Or Cls_Flag = -1 Then Exit Sub
        Dim Max_bkid As Integer = -1
        Dim bkid() As Long
        ReDim bkid(0)
        ' The loop stops one row short of the end, so the grid's last row is never exported.
        For i As Integer = 0 To DGV.Rows.Count - 2
            If Cls_Flag = 1 Or (Windows.Forms.DialogResult.Yes And DGV.Rows(i).Cells("选取").Value = True) Then
                Max_bkid = Max_bkid + 1
                ' The array grows by one slot for each match, so Max_bkid stays the index of the
                ' last key stored and -1 means nothing was collected.
                ReDim Preserve bkid(Max_bkid)
                bkid(Max_bkid) = DGV.Rows(i).Cells("bkid").Value
            End If
        Next
        If Max_bkid = -1 Then
            MessageBox.Show("没有符合条件的商品需要导出！")
            Exit Sub
        End If
        Dim CLs As Class_SP = New Class_SP
        CLs.Dj_Copyinfo = Nothing
        CLs.导出商品与单据到MDB(bkid, False)
    End Sub

    Private Sub 从mdb文件导入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 从mdb文件导入ToolStripMenuItem.Click
        Dim CLs As Class_SP = New Class_SP
        ' A return of -1 from the import ends the handler without refreshing the category lists.
        If CLs.从文件导入商品("mdb", "") = -1 Then Exit Sub
        Call Re_Read_splb()
    End Sub


    Private Sub 导出为excel文件ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 导出为excel文件ToolStripMenuItem.Click
        ' The Excel export reuses the print button's handler.
        Call BtnPrn_Click(Me, Nothing)
    End Sub
    Private Sub 从excel文件导入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 从excel文件导入ToolStripMenuItem.Click
        Dim CLs As Class_SP = New Class_SP
        If CLs.从文件导入商品("Excel", Con_商品信息格式范例文件) = -1 Then Exit Sub
        Call Re_Read_splb()
    End Sub
    ''' <summary>
    ''' Reloads the 商品 system values and rebuilds the category combo and tree, restoring the
    ''' previous combo text and tree selection so the user's filter survives a refresh.
    ''' </summary>
    Private Sub Re_Read_splb()
        Call SysVal_read("商品")
        Dim LbText As String
        LbText = Me.UC_find_windows_sp1.CmbLb.Text
        Call Fill_Splb(Me.UC_find_windows_sp1.CmbLb)
        ' The old category text is put back only if it is still among the reloaded names, so the
        ' combo never shows a category that no longer exists.
        If Check_arr_samp_strval(SysVal_Splb_name, LbText) = True Then
            Me.UC_find_windows_sp1.CmbLb.Text = LbText
        End If
        Dim SelectText As String
        If Me.TVLB.SelectedNode Is Nothing Then
            SelectText = ""
        Else
            SelectText = Me.TVLB.SelectedNode.Text
        End If
        ' The selected node's text is captured before the tree reloads, because reloading replaces
        ' the nodes.
        Call OC_Treeview_Load_lb(Me.TVLB, "商品", Nothing)
        Call OC_Treeview_Select_Text(Me.TVLB, SelectText)
    End Sub

    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the find panel just tall enough to reach the bottom of the embedded search
        ' control.
        Me.Pan_find.Height = Me.UC_find_windows_sp1.Height + Me.UC_find_windows_sp1.Top
    End Sub
    Private Sub 打印标价签ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 打印标价签ToolStripMenuItem.Click
        ' New_Doc_Tool has already cut the grid down to the chosen rows, so this loop takes every
        ' remaining row.
        If New_Doc_Tool() = False Then Exit Sub
        Dim frm As frmDOC_Tool = New frmDOC_Tool("打印标价签")
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()
        Dim bkid() As Long = Nothing
        Dim Max_bkid As Integer = -1
        For i As Integer = 0 To DGV.Rows.Count - 1
            Max_bkid += 1
            ReDim Preserve bkid(Max_bkid)
            bkid(Max_bkid) = DGV.Rows(i).Cells("bkid").Value
        Next
        If Max_bkid = -1 Then
            MessageBox.Show("没有选中的商品可以打印！")
            Exit Sub
        End If
        ' The label tool receives every remaining bkid in one call, in grid order.
        Call frm.批量增加行(bkid, Nothing)
    End Sub
    Private Sub 批量更改ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 批量更改ToolStripMenuItem.Click
        Dim frm As FrmDoc_Tool_Chg = New FrmDoc_Tool_Chg(Me.DGV)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Treats the last row as a totals row when its bkid is empty or 0. Any exception is reported
    ''' and counts as no totals row.
    ''' </summary>
    Private Function Check_Dgv_Last_Row_Is_SumRow_FLag() As Boolean
        Try
            If DGV.Rows(DGV.Rows.Count - 1).Cells("bkid").Value Is Nothing Then
                Return True
            ElseIf DGV.Rows(DGV.Rows.Count - 1).Cells("bkid").Value = 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("检查最后是否为合计行，失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prepares DGV for a batch tool by deleting rows in place and returns False if the user
    ''' cancels. The totals row is always removed first; for "all" the method stops there, and
    ''' otherwise every unchecked row is deleted and 序号 is renumbered from 1.
    ''' </summary>
    Private Function New_Doc_Tool() As Boolean
        '一、获取操作商品
        If DGV.DataSource Is Nothing Then
            MessageBox.Show("请先在表格中筛选出需要更改的商品清单！")
            Return False
        End If
        Dim Cls_Flag As Integer = Select_Sp_Proc(False)
        If Cls_Flag = 2 Then Return False '取消，不继续
        '删除选择以外的行（最后如果有合计行，则先删除合计行)
        If Check_Dgv_Last_Row_Is_SumRow_FLag() = True Then DGV.Rows.RemoveAt(DGV.Rows.Count - 1)
        If Cls_Flag = 1 Then Return True '所有
        ' Deletion runs from the bottom up so that removing a row does not shift rows the loop has
        ' yet to visit.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Cells("选取").Value = False Then
                DGV.Rows.RemoveAt(i)
            End If
        Next
        '重新刷新序号
        DGV.Columns("序号").ReadOnly = False
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("序号").Value = (i + 1).ToString
        Next
        DGV.Columns("序号").ReadOnly = True
        Return True
    End Function
#Region "右键菜单"

    Private Sub DGV_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.ContextMenuStrip_sp.Show(Control.MousePosition.X, Control.MousePosition.Y)
        End If
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
        Call Dgv_stop_disp_back(DGV)
    End Sub

    ''' <summary>
    ''' Header clicks have a row or column index of -1 and are ignored. Any cell click can show
    ''' stock locations for the row's product, but only a click in 选取 changes the check state.
    ''' </summary>
    Private Sub DGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        Dim bkid As Long
        bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)
        If Me.chkdoc_disp_kw.Checked = True And Me.Visible = True Then Call class_kw.disp_doc_kw(bkid)
        If DGV.Columns(e.ColumnIndex).Name <> "选取" Then Exit Sub
        ' A DBNull check cell becomes checked rather than being negated.
        If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
            DGV.Rows(e.RowIndex).Cells("选取").Value = True
        Else
            DGV.Rows(e.RowIndex).Cells("选取").Value = Not (DGV.Rows(e.RowIndex).Cells("选取").Value)
        End If
        Dim tmptf As Boolean = DGV.Rows(e.RowIndex).Cells("选取").Value
        ' Clicking the check cell of the last row acts as a master switch: its new value is copied
        ' to every row. For example, if that click turns the last row to True, all rows become
        ' True.
        If e.RowIndex = DGV.Rows.Count - 1 Then
            For i As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("选取").Value = tmptf
            Next
        End If
    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            ' Enter behaves like a double-click on the grid.
            Case Is = Keys.Enter
                Call BtnSelect_Sp_1_Click(Me, Nothing)
            Case Is = Keys.Space
                If DGV.CurrentRow Is Nothing Then Exit Sub
                ' Unlike a mouse click, Space leaves a DBNull check cell unchanged.
                If DGV.CurrentRow.Cells("选取").Value Is System.DBNull.Value Then Exit Sub
                DGV.CurrentRow.Cells("选取").Value = Not (DGV.CurrentRow.Cells("选取").Value)

        End Select
    End Sub

#End Region
    ''' <summary>
    ''' Shared by the button and the grid's double-click. While either selection button is visible
    ''' the form returns the chosen products; when both are hidden it opens the product for viewing
    ''' instead.
    ''' </summary>
    Private Sub BtnSelect_Sp_1_Click(sender As Object, e As EventArgs) Handles BtnSelect_Sp_1.Click, DGV.DoubleClick
        If BtnSelect_Sp_1.Visible Or BtnSelect_Sp_2.Visible Then Call Ret_sp()
        If BtnSelect_Sp_1.Visible = False And BtnSelect_Sp_2.Visible = False Then Call Look_Doc()
    End Sub

    Private Sub frmDoc_Find_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The row-checking menu items appear only when the grid allows multiple selection.
        Me.选取所有行ToolStripMenuItem.Visible = Me.DGV.MultiSelect
        Me.反向选取ToolStripMenuItem.Visible = Me.DGV.MultiSelect
        Me.取消所有选取ToolStripMenuItem.Visible = Me.DGV.MultiSelect
        Me.隐藏没有选中的行ToolStripMenuItem.Visible = Me.DGV.MultiSelect
        Me.显示所有行ToolStripMenuItem.Visible = Me.DGV.MultiSelect
        Me.隐藏选中的行ToolStripMenuItem.Visible = Me.DGV.MultiSelect

        Call DGVHeight_Add()

        Call Dgv_stop_disp_back(DGV)
        ' When the grid already holds rows, focus goes to it and the handler returns early, so the
        ' button text update and re_load_doc_find_dt_save are skipped in that case.
        If IsNothing(Me.DGV.DataSource) = False Then
            If Me.DGV.Rows.Count > 0 Then
                Me.DGV.Focus()
                Exit Sub
            End If
        End If
        If Me.UC_find_windows_sp1.Visible = True Then
            Me.UC_find_windows_sp1.Focus()
        End If
        Call Set_Btnpan_find_Text()

        Call re_load_doc_find_dt_save()
    End Sub
    ''' <summary>
    ''' Enlarges rows only while the tree panel is hidden, by 1.5 or by 2.5 on a touch screen. The
    ''' Decimal product is converted back to Integer, so a 22-pixel row becomes 33 (or 55), and 21 ×
    ''' 1.5 = 31.5 rounds to 32.
    ''' </summary>
    Private Sub DGVHeight_Add()
        If Me.PanTv.Visible = False Then '如果比例缩小的话，这里increase就要大于1.例如希望将表格拉大，可通过设置increase=1.2
            Dim increase As Decimal = 1.5
            If Check_Is_TouchScreen_LS_Windows() = True Then increase = 2.5
            For Num As Integer = 0 To Me.DGV.Rows.Count - 1
                DGV.Rows(Num).Height = New Decimal(DGV.Rows(Num).Height) * increase
            Next
        End If
    End Sub

#Region "调整右键菜单选项顺序"
    Private Sub 选取所有行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 选取所有行ToolStripMenuItem.Click, 选取所有行ToolStripMenuItem1.Click
        For i As Integer = 0 To Me.DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = True
        Next
    End Sub
    Private Sub 反向选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 反向选取ToolStripMenuItem.Click, 反向选取所有行ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            ' Nothing and DBNull cells both count as unchecked, so inverting them gives True.
            If DGV.Rows(i).Cells("选取").Value Is Nothing Or DGV.Rows(i).Cells("选取").Value Is System.DBNull.Value Then
                DGV.Rows(i).Cells("选取").Value = True
            Else
                DGV.Rows(i).Cells("选取").Value = Not (DGV.Rows(i).Cells("选取").Value)
            End If
        Next
    End Sub
    Private Sub 取消所有选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取消所有选取ToolStripMenuItem.Click, 取消所有行的选取ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = False
        Next
    End Sub
#End Region

    Private Sub 复制商品编号ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看商品ToolStripMenuItem.Click, 复制条形码ToolStripMenuItem.Click, 复制品名ToolStripMenuItem.Click, 查看商品图片ToolStripMenuItem.Click
        Dim Object_Name As String = ""
        ' Maps the clicked menu item to an action name so that one dispatcher serves all four
        ' items.
        Select Case CType(sender, ToolStripMenuItem).Name
            Case Is = 查看商品ToolStripMenuItem.Name
                Object_Name = "查看商品"
            Case Is = 复制品名ToolStripMenuItem.Name
                Object_Name = "复制品名"
            Case Is = 复制条形码ToolStripMenuItem.Name
                Object_Name = "复制条形码"
            Case Is = 查看商品图片ToolStripMenuItem.Name
                Object_Name = "查看商品图片"
        End Select
        Call DGV_Mouse_Right(DGV, Object_Name)

    End Sub

    ''' <summary>
    ''' Acts on the current row only. The parameter DGV hides the form's field of the same name, so
    ''' the passed grid is the one read.
    ''' </summary>
    Private Sub DGV_Mouse_Right(ByRef DGV As DataGridView, ByVal Object_Name As String)
        If IsNothing(DGV.DataSource) = True Then Exit Sub
        If DGV.CurrentRow Is Nothing Then Exit Sub
        ' bkid, 品名 and 条形码 are read from the current row before the dispatch, whichever action is
        ' chosen.
        Dim bkid As Long = 0
        bkid = DGV.CurrentRow.Cells("bkid").Value
        Dim tmpinfo As String = ""
        tmpinfo = DGV.CurrentRow.Cells("品名").Value.ToString
        Dim tmpTxm As String = ""
        tmpTxm = DGV.CurrentRow.Cells("条形码").Value.ToString
        Select Case Object_Name
            Case Is = "查看商品"
                Dim CLs As WindowsApplication1.Class_SP = New WindowsApplication1.Class_SP
                CLs.OPEN_window_SP_Look(bkid)
            Case Is = "复制品名"
                Clipboard.SetDataObject(tmpinfo)
            Case Is = "复制条形码"
                Clipboard.SetDataObject(tmpTxm)
            Case Is = "查看商品图片"
                Dim tmp As UC_imglist = New UC_imglist
                ' The image list is opened for this product's key under the 商品 category, starting
                ' at image index 0.
                tmp.init(bkid.ToString, "商品")
                tmp.look(0)
        End Select
    End Sub
    Private Sub 设置查询结果显示顺序ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 设置查询结果显示顺序ToolStripMenuItem.Click
        Dim frm As frmset_qtyw = New frmset_qtyw("排序")
        frm.ShowDialog()
    End Sub
    Private Sub btnhelp_Click(sender As Object, e As EventArgs) Handles btnhelp.Click
        Call Show_Help("商品选取说明")
    End Sub

    Private Sub 显示与商品发生过采购业务的供应商ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 显示与商品发生过采购业务的供应商ToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Answering No leaves through Exit Sub inside the Try, and Finally still puts the
            ' cursor back.
            If MessageBox.Show("此操作会在表格的【供应商】列显示与商品发生过采购业务的【供应商名称与价格】,您确认要继续吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            Dim CLs As Class_SP = New Class_SP
            For Each Dgvr As DataGridViewRow In Me.DGV.Rows
                ' Each row's 供应商 cell is overwritten with text built from that product's purchase
                ' records, one lookup per row.
                Dgvr.Cells("供应商").Value = CLs.Get_SpJh_ALLGys_Mc_Jhj_Text(OC_DbFiledVal_Ret_StrVal(Dgvr.Cells("bkid").Value))
            Next
        Catch ex As Exception
            MessageBox.Show("显示供应商失败！" & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub 将当前选中行置为选取状态ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 将当前选中行置为选取状态ToolStripMenuItem.Click
        If DGV.SelectedRows Is Nothing Then Exit Sub
        Dim Dgvr As DataGridViewRow
        For Each Dgvr In DGV.SelectedRows
            Dgvr.Cells("选取").Value = True
        Next
    End Sub
    Private Sub 取消当前选中行的选取状态ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取消当前选中行的选取状态ToolStripMenuItem.Click
        If DGV.SelectedRows Is Nothing Then Exit Sub
        For Each Dgvr As DataGridViewRow In DGV.SelectedRows
            Dgvr.Cells("选取").Value = False
        Next
    End Sub

    ''' <summary>
    ''' For each row with a positive bkid and a barcode, looks up a publisher from the barcode and
    ''' writes it straight to bookinfo. The grid itself is not updated, which is why the user is
    ''' told to search again.
    ''' </summary>
    Private Sub btnrecmpcbsmc_Click(sender As Object, e As EventArgs) Handles btnrecmpcbsmc.Click
        Dim CLs As Class_SP = New Class_SP
        For Each Dgvr As DataGridViewRow In Me.DGV.Rows
            Dim bkid As Long = 0
            Dim txm As String = ""
            bkid = OC_DbFiledVal_Ret_IntegetVal(Dgvr.Cells("bkid").Value)
            txm = OC_DbFiledVal_Ret_StrVal(Dgvr.Cells("条形码").Value)
            If bkid > 0 And txm <> "" Then
                Dim CbsClass As String = CLs.Get_Cbs_From_Txm(txm)
                ' Single quotes are doubled so that the publisher name stays inside the SQL string
                ' literal.
                If CbsClass <> "" Then Call CNmain.RunSql("update bookinfo set 出版社='" & CbsClass.Replace("'", "''") & "' where bkid=" & bkid)
            End If
        Next
        MessageBox.Show("已处理，请重新查询")
    End Sub

    ''' <summary>
    ''' The find panel and the tree panel swap visibility, and BtnFind follows the find panel.
    ''' </summary>
    Private Sub btnpan_find_disp_Click(sender As Object, e As EventArgs) Handles btnpan_find_disp.Click
        Me.Pan_find.Visible = Not (Me.Pan_find.Visible)
        Me.BtnFind.Visible = Me.Pan_find.Visible
        Me.PanTv.Visible = Not (Me.PanTv.Visible)
        Me.Splitter1.Visible = Not (Me.Splitter1.Visible)
        Call Set_Btnpan_find_Text()
    End Sub
    ''' <summary>
    ''' Swaps 显示 and 隐藏 inside the existing button text so that the label matches Pan_find's
    ''' visibility.
    ''' </summary>
    Private Sub Set_Btnpan_find_Text()
        If Me.Pan_find.Visible = True Then
            Me.btnpan_find_disp.Text = Me.btnpan_find_disp.Text.Replace("显示", "隐藏")
        Else
            Me.btnpan_find_disp.Text = Me.btnpan_find_disp.Text.Replace("隐藏", "显示")
        End If
    End Sub

    Private Sub 表格式录入商品ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 表格式录入商品ToolStripMenuItem.Click
        Dim frm As New frmdoc_table_input
        If frm Is Nothing OrElse frm.IsDisposed = True Then Exit Sub
        frm.ShowDialog()
    End Sub

    Private Sub 合并商品ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 合并商品ToolStripMenuItem.Click
        Dim frm As frmdoc_hb = New frmdoc_hb(True)
        If frm Is Nothing OrElse frm.IsDisposed = True Then Exit Sub
        frm.ShowDialog()
    End Sub

    Private Sub btnchgsl_Click(sender As Object, e As EventArgs) Handles btnchgsl.Click
        Call Chg_SL()
    End Sub

    Private Sub Chg_SL()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim bkid As Long = DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value
        ' A bkid of 0 marks a row with no product, such as a totals row, so there is nothing to
        ' change.
        If bkid = 0 Then Exit Sub
        Dim frm As frmDoc_Chgkcsl = New frmDoc_Chgkcsl()
        frm.Load_Spxx(bkid)
        ' The search reruns only when the quantity dialog returns OK, which refreshes the grid.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Call Find_sp("sql", "")
        End If
    End Sub


    Private Sub BtnAllow_From_Splib_Down_Click(sender As Object, e As EventArgs) Handles BtnAllow_From_Splib_Down.Click
        Dim txm As String = ""
        If DGV.Rows.Count <> 0 Then
            If Not IsNothing(DGV.CurrentRow) Then
                txm = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("条形码").Value.ToString)
            End If
        End If
        If txm <> "" Then
            Dim CLs As Class_SP = New Class_SP
            ' A non-zero result is the local product key after the library check.
            Dim bkid As Long = CLs.Check_Lib_Add(txm, True, False)
            If bkid <> 0 Then '检查并从资源库下载到本地后，返回选择成功，关闭窗体
                ' The result becomes a one-element selection holding only the key; barcode and
                ' name are left empty. Setting DialogResult closes the form when it was shown with
                ' ShowDialog.
                Me.Select_SP_2 = New Long(0) {}
                Me.Select_SP_txm2 = New String(0) {}
                Me.Select_SP_spmc2 = New String(0) {}
                Me.Select_SP_2(0) = bkid
                Me.Select_SP_txm2(0) = ""
                Me.Select_SP_spmc2(0) = ""
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            MessageBox.Show("请先选择表格中的条形码.")
        End If
    End Sub

End Class
