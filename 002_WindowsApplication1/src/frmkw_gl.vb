' Searches product records, either by one storage-location name or by the criteria of the embedded
' find control, and lists them in a grid with a tick column. Find_sp builds the SQL and runs it
' through CNmain. It hands the reader to CLass_Dgv, which fills DT, adds numbering and the 选取
' column and binds the result to DGV; Check_Qx then adjusts columns. Get_slect_bkid gathers the
' ticked product ids into the shared select_bkid field, which the add, move and clear handlers
' read right after calling it. The constructor hides those three buttons unless the user holds
' either product permission.
Option Compare Text

Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg

Public Class frmkw_gl

    ''' <summary>
    ''' One instance serves every search; Find_sp sets its table, reader, grid and column options
    ''' again on each run.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Dim DT As New DataTable
    ''' <summary>
    ''' Ids of the ticked rows, rebuilt by Get_slect_bkid. It stays Nothing when no row is ticked,
    ''' and the action handlers test for that to stop.
    ''' </summary>
    Dim select_bkid() As Long = Nothing

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If OC_Check_Ygqx("增加商品", False, "") = False And OC_Check_Ygqx("更改商品", False, "") = False Then
            btnkw_add.Visible = False
            btnkw_cls_all.Visible = False
            btnkw_move.Visible = False
        End If
    End Sub

    Private Sub BtnFind_kw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_kw.Click


        ' Errors are swallowed here. Finally re-enables the button even when Find_sp fails.
        Try
            btnfind_kw.Enabled = False
            Find_sp("kw")
        Catch ex As Exception
        Finally
            btnfind_kw.Enabled = True
        End Try
    End Sub

    Private Sub btnfind_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_sp.Click

        Try
            btnfind_sp.Enabled = False
            Find_sp("sp")
        Catch ex As Exception
        Finally
            btnfind_sp.Enabled = True
        End Try
    End Sub

    Sub Find_sp(ByVal Find_Type As String)

        Dim bool_flag As Boolean = False
        Dim my_reader As OleDb.OleDbDataReader = Nothing
        Dim sStr As String = ""
        Dim SQLstring As New System.Text.StringBuilder

        ' A location search needs a location name. Empty text shows a message and runs no query.
        If Find_Type = "kw" Then
            If txtkw.Text = "" Then
                MessageBox.Show("请先选择一个库位!")
                Exit Sub
            End If
        End If

        SQLstring.Append("select [bkid],[条形码],[品名],[类别],[单位],[单价], [其它属性2] as 供应商,总销售数量,总进货数量")
        SQLstring.Append(",[零售折扣],[最低零售折扣],[会员折扣],[批发折扣1]")
        SQLstring.Append(",[批发折扣2],[批发折扣3],[批发折扣4] ")
        SQLstring.Append(",[进货折扣],[最后进货价],[成本单价],[出版社], 退货日期")
        SQLstring.Append(",[版次],[其它属性1] as 微商城分类")
        SQLstring.Append(",[建档时间],[最后变更时间],[最后进货时间],[最后销售时间]")
        SQLstring.Append(" from [bookinfo] ")

        ' bool_flag is still False here, so each branch opens the WHERE clause. For location A1
        ' the filter reads where bkid in (select bkid from 库位表 where 名称='A1'). Any quote in the
        ' name is doubled first.
        Select Case Find_Type.ToLower
            Case "kw"
                sStr = "select bkid from 库位表 where 名称='" & Replace(txtkw.Text, "'", "''") & "'"
                SQLstring.Append(IIf(bool_flag, " and ", " where ") & " bkid in (" & sStr & ")")
                bool_flag = True
            Case Else
                sStr = UC_find_windows_sp1.Get_SQLstr("", "")
                ' When the find control's state panel is hidden, the condition excluding products
                ' marked 停用 is appended.
                If UC_find_windows_sp1.Pan_state.Visible = False Then
                    sStr = sStr & " and [bookinfo].[停用] = false"
                End If
                If sStr <> "" Then
                    SQLstring.Append(IIf(bool_flag, " and ", " where ") & sStr)
                    bool_flag = True
                End If
        End Select

        Dim DT_VIEW As DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Mdl_prompt.Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Application.DoEvents()
            ' The reader from RunSql is handed to CLass_Dgv, which reads it into the new DT before
            ' the grid options are set.
            CNmain.RunSql(SQLstring.ToString, my_reader)

            DT_VIEW = New DataTable
            ' A fresh table on each search keeps earlier results out of the grid.
            DT = New DataTable
            CLass_Dgv.T_Dt = DT
            CLass_Dgv.T_SQLreader = my_reader
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = Nothing
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            ' The key is the form name plus the grid name, for example frmkw_gl.DGV. The print
            ' handler passes the same key.
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_Dt_Add_No()

            ' This adds the 选取 column that the selection handlers and Get_slect_bkid read by name.
            CLass_Dgv.T_Add_Select = True
            CLass_Dgv.OC_Dt_Add_Select()

            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()

            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If

            ' The tick column is shown only when the grid allows multiple selection.
            DGV.Columns("选取").Visible = DGV.MultiSelect
        Catch ex As Exception

            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

            ' Exit Sub inside Catch still runs Finally, so the prompt, the reader and the cursor
            ' are released on failure too.
            Exit Sub

        Finally
            Mdl_prompt.Prompt_Proc_Close()
            If Not IsNothing(my_reader) Then
                my_reader.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        Get_Tab_Dgv_Name = Me.Name & "." & DGV.Name
    End Function

    Private Sub Check_Qx()

        ' Set_DGV_YgQx receives the three purchase-price columns and the 库存数 column. When
        ' LOA_int_pfzk23_use_flag is 0, wholesale discount columns 3 and 4 are hidden. Only 批发折扣3
        ' is checked for existence, since the query selects both.
        Dim Qx_Name() As String = {"进货折扣", "最后进货价", "成本单价"}
        Dim HJ_Name() As String = {"库存数"}
        Set_DGV_YgQx(DGV, Qx_Name, HJ_Name)

        If LOA_int_pfzk23_use_flag = 0 Then
            If Check_DGV_ColName_Exist_Flag(DGV, "批发折扣3") Then
                DGV.Columns("批发折扣3").Visible = False
                DGV.Columns("批发折扣4").Visible = False
            End If
        End If

    End Sub


    Private Sub frmkw_gl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        UC_find_windows_sp1.lbf1.Visible = True

        ' The resize handler is called once at load so the panel height matches the find control
        ' before any resize event.
        UC_find_windows_sp1_Resize(Me, Nothing)

    End Sub

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' The panel height is set to the find control's bottom edge.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub btnselectkw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectkw.Click

        txtkw.Text = class_kw.Select_kw_simp

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnprn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn.Click

        Dim T_FrmPrnDgv As New frmprndgv(DGV, Get_Tab_Dgv_Name, "商品信息", "")
        ' If the print form was disposed during construction, nothing is shown.
        If T_FrmPrnDgv Is Nothing _
           OrElse T_FrmPrnDgv.IsDisposed = True _
           Then

            Exit Sub
        End If
        ' Export to a spreadsheet is enabled only with the 导出商品 permission.
        T_FrmPrnDgv.btnoutxls.Enabled = OC_Check_Ygqx("导出商品", False, "")
        T_FrmPrnDgv.ShowDialog()
        T_FrmPrnDgv.Dispose()
    End Sub

    Private Sub Get_slect_bkid()

        select_bkid = Nothing
        Dim n As Integer = 0
        Dim t_bkid As Long = 0

        ' If t_bkid treats any nonzero id as True, so rows with id 0 are skipped. ReDim Preserve
        ' grows the array by one per ticked row. Ticked rows with ids 12, 0 and 40 give {12, 40}.
        For i = 0 To DGV.Rows.Count - 1
            t_bkid = DGV.Rows(i).Cells("bkid").Value
            If t_bkid Then
                If DGV.Rows(i).Cells("选取").Value = True Then
                    ReDim Preserve select_bkid(n)
                    select_bkid(n) = t_bkid
                    n = n + 1
                End If
            End If
        Next i

        ' With nothing ticked, select_bkid stays Nothing and every caller exits after this
        ' message.
        If n = 0 Then
            MsgBox("请先选择表格中的商品！", MsgBoxStyle.Information)
            Return
        End If


    End Sub

    Private Sub btnkw_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_add.Click

        Get_slect_bkid()
        If IsNothing(select_bkid) Then Exit Sub

        Using Frmkw As New frmkw_info(True)

        ' An empty Ret_ckname or a Nothing Ret_kwmc cancels. Only the first returned location name
        ' is assigned to the ticked products.
        If Frmkw.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Frmkw.Ret_ckname = "" Then Exit Sub
            If IsNothing(Frmkw.Ret_kwmc) Then Exit Sub
            class_kw.SP_add_kwmc(select_bkid, Frmkw.Ret_kwmc(0), True)
        End If
        End Using


    End Sub

    Private Sub btnkw_move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_move.Click

        Get_slect_bkid()
        If IsNothing(select_bkid) Then Exit Sub

        Using frmkw_move As New frmkw_move

        If frmkw_move.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The old and the new location text are both read from the dialog's text boxes after
            ' it returns OK.
            class_kw.SP_move_kwmc(select_bkid, frmkw_move.txtkw.Text, frmkw_move.txtnewkw.Text)
        End If
        End Using

    End Sub

    Private Sub btnkw_cls_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_cls_all.Click

        Get_slect_bkid()
        If IsNothing(select_bkid) Then Exit Sub
        ' The ticked ids go straight to SP_clsall_kwmc, with no confirmation dialog.
        class_kw.SP_clsall_kwmc(select_bkid)

    End Sub

    Private Sub btnkw_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnkw_info.Click
        Dim T_frmkw_info As New frmkw_info(False)
        If T_frmkw_info Is Nothing _
            OrElse T_frmkw_info.IsDisposed = True _
            Then
            Exit Sub
        End If

        T_frmkw_info.ShowDialog()
        T_frmkw_info.Dispose()
    End Sub


    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick

        ' Clicks on row or column headers are ignored.
        If e.ColumnIndex = -1 Then
            Exit Sub
        End If
        If e.RowIndex = -1 Then
            Return
        End If

        Dim t_bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)

        ' While the checkbox is ticked and the form is visible, a click in any column, 选取
        ' included, passes that row's id to disp_doc_kw.
        If chkdoc_disp_kw.Checked And Me.Visible Then

            class_kw.disp_doc_kw(t_bkid)

        End If

        If DGV.Columns(e.ColumnIndex).Name <> "选取" Then
            Exit Sub
        End If


        ' A DBNull tick is treated as unticked and becomes True. Any other value is toggled.
        If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
            DGV.Rows(e.RowIndex).Cells("选取").Value = True
        Else
            DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
        End If
        Dim T_chk As Boolean = CBool(DGV.Rows(e.RowIndex).Cells("选取").Value)
        ' Ticking or unticking the 选取 cell of a last row that is a total row (bkid 0) copies
        ' that new state to every row. This grid adds no total row, so a last product row ticks
        ' only itself.
        If e.RowIndex = DGV.Rows.Count - 1 And t_bkid = 0 Then
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("选取").Value = T_chk
            Next
        End If
        Exit Sub


    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                If DGV.CurrentRow Is Nothing Then Exit Sub
                ' Space toggles only cells that already hold a value. A DBNull cell is left
                ' unchanged, unlike a mouse click, which sets it True.
                If DGV.CurrentRow.Cells("选取").Value Is DBNull.Value Then
                Else
                    DGV.CurrentRow.Cells("选取").Value = Not DGV.CurrentRow.Cells("选取").Value
                End If

        End Select
    End Sub


    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
        End If
    End Sub

    Private Sub 选取所有行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = True
        Next
    End Sub

    Private Sub 反向选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 反向选取ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            ' Cells holding Nothing or DBNull become ticked. The rest are flipped.
            If DGV.Rows(i).Cells("选取").Value Is Nothing Or DGV.Rows(i).Cells("选取").Value Is DBNull.Value Then
                DGV.Rows(i).Cells("选取").Value = True
            Else
                DGV.Rows(i).Cells("选取").Value = Not DGV.Rows(i).Cells("选取").Value
            End If

        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = False
        Next
    End Sub

    Private Sub 复制商品编号ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看商品ToolStripMenuItem.Click, 复制品名ToolStripMenuItem.Click, 复制条形码ToolStripMenuItem.Click
        Dim T_Menu_Name As String = ""
        ' The three menu items share this handler, and the sender's name is mapped to an action
        ' string.
        Select Case DirectCast(sender, ToolStripMenuItem).Name
            Case 查看商品ToolStripMenuItem.Name
                T_Menu_Name = "查看商品"
            Case 复制品名ToolStripMenuItem.Name
                T_Menu_Name = "复制品名"
            Case 复制条形码ToolStripMenuItem.Name
                T_Menu_Name = "复制条形码"
        End Select
        DGV_Mouse_Right(DGV, T_Menu_Name)
    End Sub

    ''' <summary>
    ''' The DGV parameter shadows the form's field; the one caller passes the form's own grid. The
    ''' id, name and barcode of the current row are read first, before the action is chosen.
    ''' </summary>
    Private Sub DGV_Mouse_Right(ByRef DGV As DataGridView, ByVal Object_Name As String)


        With DGV
            If IsNothing(.DataSource) Then
                Exit Sub
            End If

            If .CurrentRow Is Nothing Then Exit Sub

            Dim T_bkid As Long = 0
            T_bkid = CType(.CurrentRow.Cells("bkid").Value, Long)

            Dim T_BKmc As String = ""
            T_BKmc = .CurrentRow.Cells("品名").Value.ToString
            Dim T_bktmxm As String = ""
            T_bktmxm = .CurrentRow.Cells("条形码").Value.ToString

            Select Case Object_Name
                Case "查看商品"
                    Dim T_Class_SP As New Class_SP
                    T_Class_SP.OPEN_window_SP_Look(T_bkid)

                Case "复制品名"
                    ' The product name goes on the clipboard as text. The barcode branch below
                    ' works the same way.
                    Clipboard.SetDataObject(T_BKmc)
                Case "复制条形码"
                    Clipboard.SetDataObject(T_bktmxm)
            End Select
        End With

    End Sub

End Class
