' Adds duplicate-barcode searches, purchase and return document creation, discount-to-price
' conversion, FastReport printing, row hiding by the 选取 checkbox, and saving and restoring of
' window state to frmDoc_Find. Duplicates are found in two ways. The first handler builds a nested
' SQL condition and passes it to Find_sp, while Find_Dgv_Re_Sp filters the rows already bound to
' DGV in memory. creat_cg and Prn_Dj both read straight from DGV, so they act on whatever rows the
' grid holds at the time. save_doc_find_dt runs on FormClosing and writes the table, scroll row,
' window geometry, tree width and tree nodes into shared fields, which re_load_doc_find_dt_save
' reads back.
Option Compare Text
Imports FastReport
Imports WindowsApplication1.Fastreport_Prn.Mdl_prn
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmDoc_Find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves all four database-side duplicate menu items; the sender's Name picks which columns
    ''' must match besides 条形码. The form's default sort fields are set to 条形码 and 品名 (or 单价) only
    ''' for this search, and the Finally block restores them after an error or an early exit.
    ''' </summary>
    Private Sub 条形码相同的商品ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 条形码相同的商品ToolStripMenuItem.Click, 条形码单价都相同的商品ToolStripMenuItem.Click, 条形码品名都相同的商品ToolStripMenuItem.Click, 条形码品名单价都相同的商品ToolStripMenuItem.Click

        Dim temp_Str_default_DOC_FIND_Sort_Main As String = LOC_Str_default_DOC_FIND_Sort_Main
        Dim temp_Str_default_DOC_FIND_Sort_Sec As String = LOC_Str_default_DOC_FIND_Sort_Sec
        Try
            Dim LOC_Selected_ck As String = UC_Select_Ck1.Get_Select_Ck_To_Str
            ' An empty string means no warehouse is selected, and the search filter cannot be
            ' built without one.
            If LOC_Selected_ck = "" Then
                MessageBox.Show("请先选择一个仓库！")
                Exit Sub
            End If
            Dim sqlstr As String = ""
            sqlstr = UC_find_windows_sp1.Get_SQLstr(CmbStoreName.Text, LOC_Selected_ck)
            ' Disabled (停用) goods are excluded whenever the state panel is hidden.
            If UC_find_windows_sp1.Pan_state.Visible = False Then
                sqlstr += " and [bookinfo].[停用] = false"
            End If
            '-----Get_SQL
            If sqlstr <> "" Then
                ' Wraps the conditions in a bkid subquery. If the finder returned no conditions,
                ' sqlstr stays empty and each duplicate query below runs over the whole bookinfo
                ' table.
                sqlstr = "select bkid from bookinfo where " & sqlstr
            End If
            Dim outform_in_sqlstr As String
            LOC_Str_default_DOC_FIND_Sort_Main = "条形码"
            LOC_Str_default_DOC_FIND_Sort_Sec = "品名"
            '-----Get_outform_in_sqlstr

            Dim SQLstr_bkid As String = ""

            ' Each query keeps a bookinfo row when its correlated subquery counts more than one
            ' row with the same barcode, and with the same name and/or price depending on the
            ' case. The bkid filter sits inside the subquery, so it limits only the rows being
            ' counted. The result is capped at 20000. Example: barcode X on three rows, two priced
            ' 5 and one priced 6. The barcode-only case keeps all three rows, and the
            ' barcode+price case keeps the two priced 5.
            Select Case CType(sender, ToolStripMenuItem).Name
                Case 条形码相同的商品ToolStripMenuItem.Name
                    SQLstr_bkid = "SELECT top 20000 bkid FROM bookinfo a WHERE ((SELECT COUNT(*) FROM bookinfo WHERE 条形码 = a.条形码 " & IIf(sqlstr <> "", " and [bkid] in (" & sqlstr & ")", "") & ") > 1) ORDER BY 条形码 DESC"
                Case 条形码单价都相同的商品ToolStripMenuItem.Name
                    ' Only the price cases sort by 单价 as the secondary key; the other cases keep
                    ' 品名.
                    LOC_Str_default_DOC_FIND_Sort_Sec = "单价"
                    SQLstr_bkid = "SELECT top 20000 bkid FROM bookinfo a WHERE ((SELECT COUNT(*) FROM bookinfo WHERE 条形码 = a.条形码 and 单价=a.单价" & IIf(sqlstr <> "", " and [bkid] in (" & sqlstr & ")", "") & ") > 1) ORDER BY 条形码 DESC"
                Case 条形码品名都相同的商品ToolStripMenuItem.Name
                    SQLstr_bkid = "SELECT top 20000 bkid FROM bookinfo a WHERE ((SELECT COUNT(*) FROM bookinfo WHERE 条形码 = a.条形码 and 品名=a.品名" & IIf(sqlstr <> "", " and [bkid] in (" & sqlstr & ")", "") & ") > 1) ORDER BY 条形码 DESC"
                Case 条形码品名单价都相同的商品ToolStripMenuItem.Name
                    SQLstr_bkid = "SELECT top 20000 bkid FROM bookinfo a WHERE ((SELECT COUNT(*) FROM bookinfo WHERE 条形码 = a.条形码 and 单价=a.单价 and 品名=a.品名" & IIf(sqlstr <> "", " and [bkid] in (" & sqlstr & ")", "") & ") > 1) ORDER BY 条形码 DESC"
            End Select


            ' Find_sp runs while the temporary sort fields are still in effect; Finally restores
            ' them afterwards.
            outform_in_sqlstr = " [bookinfo].[bkid] in (" & SQLstr_bkid & ")"
            Find_sp("outform_in_sqlstr", outform_in_sqlstr)

        Catch ex As Exception
            MessageBox.Show("查询出错" & vbCrLf & ex.Message)
        Finally
            LOC_Str_default_DOC_FIND_Sort_Main = temp_Str_default_DOC_FIND_Sort_Main
            LOC_Str_default_DOC_FIND_Sort_Sec = temp_Str_default_DOC_FIND_Sort_Sec
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only grid rows that share 条形码 (plus 品名 when Spmc_Flag, plus 单价 when Dj_Flag) with at
    ''' least one other row. A view sorted on those keys puts equal rows next to each other, and
    ''' each adjacent equal pair is marked in a temporary reflag column.
    ''' </summary>
    Private Sub Find_Dgv_Re_Sp(Spmc_Flag As Boolean, Dj_Flag As Boolean)
        If DGV.Rows.Count = 1 Then
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            Dt = CType(DGV.DataSource, DataTable)
            ' reflag is added to the bound table itself. The Catch removes it again so that a
            ' failed run does not leave the extra column on the grid's source.
            Dt.Columns.Add("reflag", GetType(Boolean))
            Dim dv As DataView = Dt.DefaultView
            Dim LOC_Primary_key_str As String
            LOC_Primary_key_str = "条形码"
            If Spmc_Flag Then
                LOC_Primary_key_str += ",品名"
            End If
            If Dj_Flag Then
                LOC_Primary_key_str += ",单价"
            End If
            dv.Sort = LOC_Primary_key_str
            ' The first sorted row starts unmarked; every later row gets its flag when it is
            ' compared with the row before it.
            dv.Item(0).Item("reflag") = False
            ' Example: sorted barcodes A, A, B. Pair 0/1 matches, so both rows get True. Pair 1/2
            ' differs, so row 2 is set False, while row 1 keeps the True it got from the earlier
            ' match.
            For i As Integer = 0 To dv.Count - 2
                If dv(i).Item("条形码").ToString <> dv(i + 1).Item("条形码").ToString Then

                ElseIf Spmc_Flag = True AndAlso dv(i).Item("品名").ToString <> dv(i + 1).Item("品名").ToString Then

                ElseIf Dj_Flag = True AndAlso dv(i).Item("单价") <> dv(i + 1).Item("单价") Then

                Else
                    dv(i).Item("reflag") = True
                    dv(i + 1).Item("reflag") = True
                    ' Skips the False assignment below, so a row that has just matched its
                    ' predecessor is not cleared.
                    Continue For
                End If
                dv(i + 1).Item("reflag") = False
            Next
            ' ToTable copies the rows in the view's sort order, so the rebound grid is grouped by
            ' the key columns.
            Dt = dv.ToTable
            ' Removes rows from back to front so that RemoveAt does not shift indexes the loop has
            ' yet to visit.
            For i As Long = Dt.Rows.Count - 1 To 0 Step -1
                If Dt.Rows(i).Item("reflag") = False Then
                    Dt.Rows.RemoveAt(i)
                End If
            Next
            Dt.Columns.Remove("reflag")
            DGV.DataSource = Dt
            CLass_Dgv.OC_Dgv_XH_rewrite()
        Catch ex As Exception
            Dim LOC_src_dt As DataTable = TryCast(DGV.DataSource, DataTable)
            If LOC_src_dt IsNot Nothing AndAlso LOC_src_dt.Columns.Contains("reflag") Then
                LOC_src_dt.Columns.Remove("reflag")
            End If
            MessageBox.Show("操作失败!" & vbCrLf & ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub 条形码相同的商品ToolStripMenuItem_dgv_Click(sender As Object, e As EventArgs) Handles 条形码相同的商品ToolStripMenuItem_dgv.Click
        Find_Dgv_Re_Sp(False, False)
    End Sub

    Private Sub 条形码单价都相同的商品ToolStripMenuItem_dgv_Click(sender As Object, e As EventArgs) Handles 条形码单价都相同的商品ToolStripMenuItem_dgv.Click
        Find_Dgv_Re_Sp(False, True)
    End Sub

    Private Sub 条形码品名都相同的商品ToolStripMenuItem_dgv_Click(sender As Object, e As EventArgs) Handles 条形码品名都相同的商品ToolStripMenuItem_dgv.Click
        Find_Dgv_Re_Sp(True, False)
    End Sub

    Private Sub 条形码品名单价都相同的商品ToolStripMenuItem_dgv_Click(sender As Object, e As EventArgs) Handles 条形码品名单价都相同的商品ToolStripMenuItem_dgv.Click
        Find_Dgv_Re_Sp(True, True)
    End Sub

    Private Sub 生成采购订单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 生成采购订单ToolStripMenuItem.Click
        creat_cg(False)
    End Sub
    Private Sub creat_cg(ByVal th_flag As Boolean)
        ' When New_Doc_Tool returns False, the method stops before any grid row is read.
        If New_Doc_Tool() = False Then
            Exit Sub
        End If
        '---------------------------------------------------------------
        Dim LOC_Str_bkid() As Long = Nothing
        Dim LOC_Dec_xssl As Decimal() = Nothing
        ' LOC_rowNum holds the last filled index, so it is still -1 after the loop only when the
        ' grid had no rows.
        Dim LOC_rowNum As Integer = -1
        For i As Integer = 0 To Me.DGV.Rows.Count - 1
            LOC_rowNum += 1
            ' Both arrays grow by one slot per row, so the same index in each array always refers
            ' to the same grid row.
            ReDim Preserve LOC_Str_bkid(LOC_rowNum)
            LOC_Str_bkid(LOC_rowNum) = CLng(DGV.Rows(i).Cells("bkid").Value)
            ReDim Preserve LOC_Dec_xssl(LOC_rowNum)
            ' th_flag chooses the quantity: 库存数 for the return document (生成采购退货单), 总销售数量 for the
            ' purchase order.
            If th_flag = False Then
                LOC_Dec_xssl(LOC_rowNum) = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("总销售数量").Value)
            Else
                LOC_Dec_xssl(LOC_rowNum) = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("库存数").Value)
            End If
        Next
        '-------------------------------------------------------
        If LOC_rowNum = -1 Then
            MessageBox.Show("没有商品需要生成单据！")
            Exit Sub
        End If
        Mdl_单据打开_删除.Creat_New_Windows_jh_bh(LOC_Str_bkid, LOC_Dec_xssl, "")
    End Sub


    Private Sub 生成采购退货单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 生成采购退货单ToolStripMenuItem.Click
        creat_cg(True)
    End Sub

    Private Sub 生成商品二维码微商城ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 生成商品二维码微商城ToolStripMenuItem.Click
        ' Acts on the current row only; when there is no current row, nothing happens.
        If DGV.CurrentRow Is Nothing Then Exit Sub
        Dim bkid As String = DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value.ToString
        Dim bm As String = DGV.Rows(DGV.CurrentRow.Index).Cells("条形码").Value.ToString
        HY_wxxcx.mdl_wxxcx_hy_para.creatqrcode_goods(bkid, bm)
    End Sub

    Private Sub 生成商品的链接地址微商城在公众号里可以使用引用链接打开商品ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 生成商品的链接地址微商城在公众号里可以使用引用链接打开商品ToolStripMenuItem.Click
        ' Uses the current row's bkid; without a current row the handler does nothing.
        If DGV.CurrentRow Is Nothing Then Exit Sub
        HY_wxxcx.mdl_wxxcx_hy_para.cread_wxxcx_link_cp_url(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value.ToString, True)
    End Sub

    Private Sub 以单价金额方式显示折扣ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 以单价金额方式显示折扣ToolStripMenuItem.Click
        disp_zk_to_dj()
    End Sub
    ''' <summary>
    ''' Replaces every discount column in every row with 单价 × discount, formatted with
    ''' LOA_Str_dj_xsd. Example: 单价 20 and 零售折扣 0.85 become 17. Disp_zk_to_dj_flag blocks a second
    ''' run, which would multiply the already converted prices by 单价 again.
    ''' </summary>
    Sub disp_zk_to_dj()
        If Disp_zk_to_dj_flag = True Then
            MessageBox.Show("当前已经是单价金额显示方式!")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim _danjia As Decimal = Nothing
        Dim _zk_name_array() As String = {"零售折扣", "最低零售折扣", "会员折扣", "批发折扣1", "批发折扣2", "批发折扣3", "批发折扣4", "最低批发折扣", "进货折扣"}
        Dim _zk_value As Decimal = Nothing
        Dim _zje As Decimal = Nothing
        Try
            If MessageBox.Show("此操作会在表格的【折扣】列显示为单价的方式" & vbCrLf & _
                               "例【单价 * 零售折扣=零售价】" & vbCrLf & _
                               "您确认要继续吗？", "提示", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Names of discount columns that this grid lacks are blanked, so the row loop skips
            ' them instead of addressing a missing column.
            For k As Integer = 0 To _zk_name_array.GetUpperBound(0)
                If Check_DGV_ColName_Exist_Flag(DGV, _zk_name_array(k)) = False Then
                    _zk_name_array(k) = ""
                End If
            Next
            Dim LOC_SP As New Class_SP
            For Each zj As DataGridViewRow In DGV.Rows
                _danjia = OC_DbFiledVal_Ret_DecimalVal(zj.Cells("单价").Value)
                For i As Integer = 0 To _zk_name_array.GetUpperBound(0)
                    If _zk_name_array(i) = "" Then
                        Continue For
                    End If
                    _zk_value = OC_DbFiledVal_Ret_DecimalVal(zj.Cells(_zk_name_array(i)).Value)
                    _zje = _danjia * _zk_value
                    ' The product is formatted with LOA_Str_dj_xsd and then parsed back, so the
                    ' stored value carries only that format's precision.
                    zj.Cells(_zk_name_array(i)).Value = CDec(_zje.ToString(LOA_Str_dj_xsd))
                Next
            Next
            ' The flag is set only after every row succeeds. If an exception stops the loop
            ' part-way, cells that were already converted stay converted while the flag stays
            ' False.
            Disp_zk_to_dj_flag = True
            MessageBox.Show("操作完成")
        Catch ex As Exception
            MessageBox.Show("操作失败!" & vbCrLf & ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub 显示商品的存放库位信息表格末尾ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 显示商品的存放库位信息表格末尾ToolStripMenuItem.Click
        ' A True result from DGV_disp_kcmc triggers the notice that the location columns are at
        ' the end of the grid.
        If class_kw.DGV_disp_kcmc(DGV, "") Then
            MessageBox.Show("商品的存放库位信息已经显示的表格的末尾列!")
            Exit Sub
        End If
    End Sub
    Private Sub btnprnpos_Click(sender As Object, e As EventArgs) Handles btnprnpos.Click
        Prn_Dj(1, False, "", False)
    End Sub

    ''' <summary>
    ''' Builds a DataSet holding a 公司信息 table and a 明细记录 table copied from DGV, then registers it
    ''' with a FastReport report. With _Edit_Flag, the given .frx file is loaded and opened in the
    ''' designer, or printed directly when Prn_Test_Page_Flag is set. Otherwise the template
    ''' LOC_Str_PrnFile_dgv in the startup folder is previewed.
    ''' </summary>
    Sub Prn_Dj(ByVal PrnCopies As Integer, ByVal _Edit_Flag As Boolean, ByVal _FrxFilename As String, ByVal Prn_Test_Page_Flag As Boolean)
        Dim rep As FastReport.Report = Nothing
        Try
            Dim dt_DISP As New DataTable '打印数据
            '---------------------------
            Dim repDataSet1 As New DataSet
            Dim gsxx_dt As New DataTable '公司信息
            gsxx_dt.TableName = "公司信息"
            repDataSet1.Tables.Add(gsxx_dt)
            Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(gsxx_dt)
            '==========================================================
            '                  创建打印数据源
            dt_DISP = New DataTable
            dt_DISP.TableName = "明细记录"
            repDataSet1.Tables.Add(dt_DISP)
            Fastreport_Prn.Mdl_prn.DGV_TO_DT(Me.DGV, dt_DISP)
            '            ------------------------------------
            rep = New FastReport.Report
            ' RegisterData exposes each table under its TableName, so the templates see the data
            ' as 公司信息 and 明细记录.
            rep.RegisterData(repDataSet1)
            rep.PrintSettings.ShowDialog = False
            If _Edit_Flag Then
                rep.Load(_FrxFilename)
                If Prn_Test_Page_Flag = False Then
                    rep.Design()
                Else
                    rep.PrintSettings.Copies = PrnCopies
                    rep.PrintSettings.ShowDialog = False
                    ' The receipt printer name is checked and possibly updated by
                    ' Check_And_Update_Lsd_PrinterName, then tested again. It is assigned only if
                    ' it is still non-empty afterwards.
                    If LOC_Str_prn_lsd_printername <> "" Then
                        MyProg.Mdl_公共子程序.Check_And_Update_Lsd_PrinterName()
                        If LOC_Str_prn_lsd_printername <> "" Then
                            rep.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                        End If
                    End If
                    rep.Print()
                End If

            Else
                rep.Load(Application.StartupPath + "\" + LOC_Str_PrnFile_dgv)
                rep.PrintSettings.Copies = PrnCopies

                If LOC_Str_prn_lsd_printername <> "" Then
                    MyProg.Mdl_公共子程序.Check_And_Update_Lsd_PrinterName()
                    If LOC_Str_prn_lsd_printername <> "" Then
                        rep.PrintSettings.Printer = LOC_Str_prn_lsd_printername
                    End If
                End If
                rep.PrintSettings.ShowDialog = False
                ' Show(True) opens a modal preview, so the Dispose below runs only after the
                ' preview is closed.
                rep.Show(True)
            End If


            '            ----------------------


            rep.Dispose()
            ' Setting rep to Nothing stops Finally from disposing it a second time; after an
            ' exception, Finally does the disposal instead.
            rep = Nothing
        Catch ex As Exception
            MessageBox.Show("打印出错" & vbCrLf & ex.Message)
        Finally
            If rep IsNot Nothing Then rep.Dispose()
        End Try
    End Sub

    Private Sub 隐藏没有选中的行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 隐藏没有选中的行ToolStripMenuItem.Click
        ' Clears the current cell first because a DataGridView refuses to hide the row that holds
        ' the current cell.
        DGV.CurrentCell = Nothing
        For Each rw As DataGridViewRow In Me.DGV.Rows
            If OC_DbFiledVal_Ret_BooleanVal(rw.Cells("选取").Value) Then
                rw.Visible = True
            Else
                rw.Visible = False
            End If
        Next
    End Sub

    Private Sub 隐藏选中的行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 隐藏选中的行ToolStripMenuItem.Click
        DGV.CurrentCell = Nothing
        For Each rw As DataGridViewRow In Me.DGV.Rows
            If OC_DbFiledVal_Ret_BooleanVal(rw.Cells("选取").Value) Then
                rw.Visible = False
            Else
                rw.Visible = True
            End If
        Next
    End Sub

    Private Sub 显示所有行ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles 显示所有行ToolStripMenuItem.Click
        DGV.CurrentCell = Nothing
        For Each rw As DataGridViewRow In Me.DGV.Rows
            rw.Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Restores the grid, window geometry and tree state saved by save_doc_find_dt, and does
    ''' nothing when LOC_int_doc_find_dt_save is 0. If no table was saved, the window and tree are
    ''' still restored, but an empty saved table exits before them.
    ''' </summary>
    Private Sub re_load_doc_find_dt_save()
        Try
            If LOC_int_doc_find_dt_save = 0 Then
                Exit Sub
            End If
            If Not IsNothing(doc_find_dt) Then
                Dim doc_find_dt_rownum As Long = doc_find_dt.Rows.Count
                If doc_find_dt_rownum = 0 Then
                    Exit Sub
                End If

                ' Binds a copy, so later edits to the grid do not alter the saved table.
                Dt = doc_find_dt.Copy
                DGV.DataSource = Nothing
                CLass_Dgv.T_Dt = Dt
                CLass_Dgv.T_Dgv = DGV
                CLass_Dgv.T_Sumcol_Text = Sumcol_Text
                CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

                CLass_Dgv.T_Add_NO = True
                CLass_Dgv.T_RowHeadersVisible = True
                CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
                CLass_Dgv.OC_Dt_To_Dgv()
                Check_Qx()

                If DGV.Rows.Count > 0 Then
                    DGV.Focus()
                End If

                ' The 选取 column is shown only when multi-select is on, and every checkbox is
                ' cleared below.
                DGV.Columns("选取").Visible = DGV.MultiSelect

                Me.DGVHeight_Add()
                Dgv_stop_disp_back(DGV)
                For Each dv As DataGridViewRow In DGV.Rows
                    dv.Cells("选取").Value = False
                Next
                '----------------

                If Me.Visible = False Then
                    Exit Sub
                End If
                If DGV.Visible = False Then
                    Exit Sub
                End If
                ' The saved scroll row is used only while it is still in range and visible; a
                ' value of -1 from save_doc_find_dt fails the range check.
                If doc_find_rowIndex >= 0 And doc_find_rowIndex < DGV.Rows.Count Then
                    If DGV.Rows(doc_find_rowIndex).Visible = True Then
                        DGV.FirstDisplayedScrollingRowIndex = doc_find_rowIndex
                    End If
                End If
            End If
            '----------------------------------
            Me.Location = New Point(doc_find_window_postion_x, doc_find_window_postion_y)
            Me.Width = doc_find_window_width
            Me.Height = doc_find_window_heigh

            Me.PanTv.Width = doc_find_tree_width
            Call tvlb_load_expand(Me.TVLB)

            ' Lets pending window messages run after the resize and the tree expansion, before the
            ' top node is set.
            Application.DoEvents()

            ' The saved name is looked up at every level of the tree. An error here is
            ' swallowed by the Catch.
            If doc_find_tree_top_node_name <> "" Then
                Dim LOC_top_nodes() As TreeNode = Me.TVLB.Nodes.Find(doc_find_tree_top_node_name, True)
                If LOC_top_nodes.Length > 0 Then
                    Me.TVLB.TopNode = LOC_top_nodes(0)
                End If
            End If
            DGV.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmDoc_Find_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call save_doc_find_dt(True)
    End Sub

    ''' <summary>
    ''' Writes state into shared fields for re_load_doc_find_dt_save. With dt_copy_flag False, the
    ''' previously saved table is kept and only position and tree state are updated.
    ''' </summary>
    Private Sub save_doc_find_dt(ByVal dt_copy_flag As Boolean)
        If dt_copy_flag Then
            doc_find_dt = Dt.Copy
        End If

        doc_find_rowIndex = DGV.FirstDisplayedScrollingRowIndex

        Call tvlb_save_expand(Me.TVLB)

        doc_find_tree_width = PanTv.Width

        doc_find_window_postion_x = Me.Location.X
        doc_find_window_postion_y = Me.Location.Y
        doc_find_window_width = Me.Width
        doc_find_window_heigh = Me.Height
        ' Reset first, so a tree with no top node saves an empty name, which the restore then
        ' skips.
        doc_find_tree_top_node_name = ""
        If IsNothing(TVLB.TopNode) = False Then
            doc_find_tree_top_node_name = Me.TVLB.TopNode.Name
        End If
    End Sub
    ''' <summary>
    ''' Walks every descendant of tns depth-first and appends each expanded node's Name to
    ''' doc_find_tree_expand_nodes_name; doc_find_tree_expand_nodes_num is the last index used.
    ''' </summary>
    Private Sub PrintRecursive_save(ByVal tns As TreeNode)
        For Each TN As TreeNode In tns.Nodes

            If TN.IsExpanded Then
                doc_find_tree_expand_nodes_num += 1
                ReDim Preserve doc_find_tree_expand_nodes_name(doc_find_tree_expand_nodes_num)
                doc_find_tree_expand_nodes_name(doc_find_tree_expand_nodes_num) = TN.Name
            End If

            PrintRecursive_save(TN)
        Next
    End Sub
    ''' <summary>
    ''' Clears the saved list, then records expanded nodes at every depth. Recursion does not depend
    ''' on expansion, so an expanded child under a collapsed parent is recorded too.
    ''' </summary>
    Private Sub tvlb_save_expand(ByVal TV As TreeView)
        doc_find_tree_expand_nodes_name = Nothing
        doc_find_tree_expand_nodes_num = -1
        For Each TN As TreeNode In TV.Nodes
            If TN.IsExpanded Then
                doc_find_tree_expand_nodes_num = doc_find_tree_expand_nodes_num + 1
                ReDim Preserve doc_find_tree_expand_nodes_name(doc_find_tree_expand_nodes_num)
                doc_find_tree_expand_nodes_name(doc_find_tree_expand_nodes_num) = TN.Name
            End If
            PrintRecursive_save(TN)
        Next
    End Sub

End Class
