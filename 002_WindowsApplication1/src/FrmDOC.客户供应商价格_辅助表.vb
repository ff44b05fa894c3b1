' Code-behind for the product record form's side panels: a stock-quantity grid with a running
' total row, customer and supplier discount lists bound to DataTables, a product lookup grid
' filled from [bookinfo], and purchase and wholesale history grids that open the source document.
' The add and change handlers show a dialog, pass its values to a row function that rejects
' duplicate codes, and jump back to RESTART to show the same dialog again when a row is rejected.
' Several methods reuse the form-level Dt and SqlStr, so neither holds a value past the method
' that last set it. Changing stock and starting a purchase both need a saved product id, and offer
' Save_Add first if the label is empty or "0".
Option Compare Text
Imports System.Runtime.InteropServices
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyInData
Partial Public Class FrmDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The last row of DGVkcsl holds the total. An edit to 库存数量 takes the old value out of the
    ''' total and puts the new one in. For example, with a total of 10, an old value of 3 and a new
    ''' value of 5, the total goes to 7 and then to 12.
    ''' </summary>
    Private Sub DGVkcsl_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGVkcsl.CellValidating
        ' The total row itself is never validated or added into itself.
        If e.RowIndex = DGVkcsl.Rows.Count - 1 Then Exit Sub
        If DGVkcsl.Columns(e.ColumnIndex).Name.ToString = "库存数量" Then
            Dim IN_Val As Decimal
            Try
                ' The implicit string-to-Decimal conversion throws on non-numeric input before the
                ' total is touched, so the catch can cancel the edit without undoing anything.
                IN_Val = e.FormattedValue.ToString
                With DGVkcsl.Rows(DGVkcsl.Rows.Count - 1).Cells("库存数量")
                    .Value = .Value - DGVkcsl.Rows(e.RowIndex).Cells("库存数量").Value
                End With
                DGVkcsl.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = IN_Val
                With DGVkcsl.Rows(DGVkcsl.Rows.Count - 1).Cells("库存数量")
                    .Value = .Value + DGVkcsl.Rows(e.RowIndex).Cells("库存数量").Value
                End With
            Catch ex As Exception
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
                e.Cancel = True
                Exit Sub
            End Try
        End If
    End Sub
    Private Sub BtnCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls.Click
        Call Clear_Val(False)
    End Sub
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If TxtTxm.Text = "" Then
            MsgBox("请先选取一个商品！")
            Exit Sub
        End If
        If LbSou_bkid.Text = "" Then
            MsgBox("您还没有选择要修改的商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("您确认要删除这个商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' SP_Del takes parallel arrays of ids and barcodes, so the single current product is
        ' wrapped in one-element arrays; LbSou_bkid text is converted to Long on assignment.
        Dim BH_Strs() As Long = {}
        Dim tx_Strs() As String = {}
        ReDim Preserve BH_Strs(0)
        ReDim Preserve tx_Strs(0)
        BH_Strs(0) = LbSou_bkid.Text
        tx_Strs(0) = TxtTxm.Text
        If SP.SP_Del(BH_Strs, tx_Strs) Then
            MsgBox("商品已被删除！")
            Call Clear_Val(False)
        End If
    End Sub
    ''' <summary>
    ''' TxtTxm holds several barcodes separated by spaces. The dialog shows them one per line, and
    ''' on OK they are joined back with single spaces, skipping empty lines.
    ''' </summary>
    Private Sub 一品多码F3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一品多码F3ToolStripMenuItem.Click
        '********************************弹出界面*********************************************
        Try
            Dim FrmTxmsl_id_Pub As New Frmdoc_txm
            If FrmTxmsl_id_Pub Is Nothing OrElse FrmTxmsl_id_Pub.IsDisposed Then
                Exit Sub
            End If
            FrmTxmsl_id_Pub.RTBtxm.Text = ""
            For Each Cur_txm As String In TxtTxm.Text.Split(" ")
                FrmTxmsl_id_Pub.RTBtxm.Text &= Cur_txm & vbCrLf
            Next
            If FrmTxmsl_id_Pub.ShowDialog() = Windows.Forms.DialogResult.OK Then
                TxtTxm.Text = ""
                For Each Cur_txm As String In FrmTxmsl_id_Pub.RTBtxm.Text.Split(vbLf)
                    If Cur_txm <> "" Then
                        TxtTxm.Text &= Cur_txm & " "
                    End If
                Next
            End If
            FrmTxmsl_id_Pub.Dispose()
            ' Strips the trailing separator space added by the loop, plus any Chr(0) characters.
            TxtTxm.Text = TxtTxm.Text.Trim(" ", Chr(0))
        Catch ex As Exception
        Finally
            TxtTxm.Focus()
        End Try
    End Sub
    Private Sub Btnkhjg_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnkhjg_add.Click
        Dim AddClth As New frmDoc_khjg
        If AddClth Is Nothing OrElse AddClth.IsDisposed Then
            Exit Sub
        End If
' The dialog is reshown with its current entries when the row function rejects a duplicate
' customer, so the user can pick another one without retyping the discount.
RESTART:
        If AddClth.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' txtzk.Text is converted implicitly to the Decimal zk parameter, so non-numeric text
            ' raises here.
            If DgvKhdj_add_row(AddClth.Uc_kh1.GetBh, AddClth.Uc_kh1.Getmc, AddClth.txtzk.Text) = False Then GoTo RESTART
        End If
        AddClth.Dispose()
    End Sub
    ''' <summary>
    ''' Appends a row to the bound DataTable. The duplicate check passes -1 here, while the change
    ''' path passes the index of the row being edited.
    ''' </summary>
    Private Function DgvKhdj_add_row(ByVal bh As String, ByVal mc As String, ByVal zk As Decimal) As Boolean
        If Mdl_公共子程序.Is_Exist_Dgv_Have_Val(DGVkhjg, "客户编号", bh, -1) Then
            MsgBox("这个客户已经增加了，不可以重复增加！")
            Return False
        End If
        Dt = New DataTable
        ' The new DataTable is replaced at once by the grid's bound table, so Rows.Add writes
        ' straight into the data the grid shows.
        Dt = DGVkhjg.DataSource
        Dim R1 = Dt.Rows.Add()
        ' 序号 is the row count after the add, so a fourth row gets 4.
        R1.Item("序号") = Dt.Rows.Count
        R1.Item("客户编号") = bh
        R1.Item("客户名称") = mc
        R1.Item("折扣") = zk
        R1.Item("客户购买数") = 0
        DGVkhjg.DataSource = Dt
        DGVkhjg.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Return True
    End Function
    Private Sub Btnkhjg_chg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnkhjg_chg.Click
        If DGVkhjg.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中行！")
            Exit Sub
        End If
        Dim AddClth As New frmDoc_khjg
        If AddClth Is Nothing OrElse AddClth.IsDisposed Then
            Exit Sub
        End If
        ' Preloads the dialog with the selected row's index, customer code and discount so the
        ' user edits rather than re-enters them.
        AddClth.Set_Cur_Dgv_row = DGVkhjg.CurrentRow.Index
        AddClth.Write_val(DGVkhjg.CurrentRow.Cells("客户编号").Value.ToString, DGVkhjg.CurrentRow.Cells("折扣").Value)
RESTART:
        If AddClth.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' CurrentRow.Index is read after the dialog closes and is used as the target row for
            ' the update.
            If DgvKhdj_Chg_row(DGVkhjg.CurrentRow.Index, AddClth.Uc_kh1.GetBh, AddClth.Uc_kh1.Getmc, AddClth.txtzk.Text) = False Then GoTo RESTART
        End If
        AddClth.Dispose()
        DGVkhjg.Focus()
    End Sub
    Private Function DgvKhdj_Chg_row(ByVal RowNum As Integer, ByVal bh As String, ByVal mc As String, ByVal zk As Decimal) As Boolean
        ' RowNum is passed to the duplicate check along with the code, where the add path passes
        ' -1.
        If Mdl_公共子程序.Is_Exist_Dgv_Have_Val(DGVkhjg, "客户编号", bh, RowNum) Then
            MsgBox("这个客户已经增加过了，不可以重复！")
            Return False
        End If
        With DGVkhjg.Rows(RowNum)
            .Cells("客户编号").Value = bh
            .Cells("客户名称").Value = mc
            .Cells("折扣").Value = zk
        End With
        DGVkhjg.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Return True
    End Function
    Private Sub Btnkhjg_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnkhjg_del.Click
        If DGVkhjg.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中行！")
            Exit Sub
        End If
        ' Removing the row from a bound grid removes it from the underlying DataTable too.
        DGVkhjg.Rows.Remove(DGVkhjg.CurrentRow)
    End Sub
    Private Sub Btnkhjg_cls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnkhjg_cls.Click
        Dt = New DataTable
        Dt = DGVkhjg.DataSource
        ' Clears every row of the bound table; the columns stay, so later adds still find 序号, 客户编号
        ' and the other fields.
        Dt.Rows.Clear()
        DGVkhjg.DataSource = Dt
    End Sub
    Private Sub Btngysjg_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btngysjg_add.Click
        Dim AddClth As New frmDoc_gysjg
        ' Users without the 查看进货价 right see the supplier discount masked with asterisks, although
        ' the value is still loaded and saved.
        If Mdl_相关函数_员工.OC_Check_Ygqx("查看进货价", False, "") = False Then
            AddClth.txtzk.PasswordChar = "*"
        End If
RESTART:
        If AddClth.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Dgvgysdj_add_row(AddClth.Uc_Gys1.GetBh, AddClth.Uc_Gys1.Getmc, AddClth.txtzk.Text) = False Then GoTo RESTART
        End If
        AddClth.Dispose()
    End Sub
    ''' <summary>
    ''' The supplier counterpart of DgvKhdj_add_row, writing 供应商 columns and starting the purchase
    ''' count at 0.
    ''' </summary>
    Private Function Dgvgysdj_add_row(ByVal bh As String, ByVal mc As String, ByVal zk As Decimal) As Boolean
        If Mdl_公共子程序.Is_Exist_Dgv_Have_Val(DGVgysjg, "供应商编号", bh, -1) Then
            MsgBox("这个供应商已经增加了，不可以重复增加！")
            Return False
        End If
        Dt = New DataTable
        Dt = DGVgysjg.DataSource
        Dim R1 = Dt.Rows.Add()
        R1.Item("序号") = Dt.Rows.Count
        R1.Item("供应商编号") = bh
        R1.Item("供应商") = mc
        R1.Item("折扣") = zk
        R1.Item("供应商采购数") = 0
        DGVgysjg.DataSource = Dt
        DGVgysjg.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Return True
    End Function
    Private Sub Btngysjg_chg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btngysjg_chg.Click
        If DGVgysjg.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中行！")
            Exit Sub
        End If
        Dim AddClth As New frmDoc_gysjg
        If Mdl_相关函数_员工.OC_Check_Ygqx("查看进货价", False, "") = False Then
            AddClth.txtzk.PasswordChar = "*"
        End If
        AddClth.Set_Cur_Dgv_row = DGVgysjg.CurrentRow.Index
        AddClth.Write_val(DGVgysjg.CurrentRow.Cells("供应商编号").Value.ToString, DGVgysjg.CurrentRow.Cells("折扣").Value)
RESTART:
        If AddClth.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Dgvgysdj_Chg_row(DGVgysjg.CurrentRow.Index, AddClth.Uc_Gys1.GetBh, AddClth.Uc_Gys1.Getmc, AddClth.txtzk.Text) = False Then GoTo RESTART
        End If
        AddClth.Dispose()
        DGVgysjg.Focus()
    End Sub
    ''' <summary>
    ''' Updates the supplier code, name and discount of an existing row in place, after the
    ''' duplicate check with RowNum.
    ''' </summary>
    Private Function Dgvgysdj_Chg_row(ByVal RowNum As Integer, ByVal bh As String, ByVal mc As String, ByVal zk As Decimal) As Boolean
        If Mdl_公共子程序.Is_Exist_Dgv_Have_Val(DGVgysjg, "供应商编号", bh, RowNum) Then
            MsgBox("这个供应商已经增加过了，不可以重复！")
            Return False
        End If
        With DGVgysjg.Rows(RowNum)
            .Cells("供应商编号").Value = bh
            .Cells("供应商").Value = mc
            .Cells("折扣").Value = zk
        End With
        DGVgysjg.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Return True
    End Function
    Private Sub Btngysjg_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btngysjg_del.Click
        If DGVgysjg.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中行！")
            Exit Sub
        End If
        DGVgysjg.Rows.Remove(DGVgysjg.CurrentRow)
    End Sub
    Private Sub Btngysjg_cls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btngysjg_cls.Click
        Dt = New DataTable
        Dt = DGVgysjg.DataSource
        Dt.Rows.Clear()
        DGVgysjg.DataSource = Dt
    End Sub
    ''' <summary>
    ''' Fills the lookup grid. It does nothing while the lock box is checked, the grid is hidden or
    ''' the search text is empty.
    ''' </summary>
    Private Sub Disp_DGVFZB(ByVal Find_Type As String, ByVal Find_str As String)
        If Chkfzb_Lock.Checked Then Exit Sub
        If DGVfzb.Visible = False Then Exit Sub
        If Find_str = "" Then Exit Sub
        Dim SQLreader As OleDb.OleDbDataReader
        ' "1=0" is a request for an empty grid. It builds the column layout by hand, without a
        ' query, so the grid shows headers and no rows.
        If Find_str = "1=0" Then
            Dt = New DataTable
            Dt.Columns.Add("序号", GetType(Integer))
            Dt.Columns.Add("条形码", GetType(String))
            Dt.Columns.Add("品名", GetType(String))
            Dt.Columns.Add("类别", GetType(String))
            Dt.Columns.Add("单价", GetType(Decimal))
            Dt.Columns.Add("停用", GetType(Boolean))
            Dt.Columns.Add("bkid", GetType(Long))
            Dim Sqlrd2 As New Class_SQLRD_DT_DGV
            With Sqlrd2
                .T_SQLreader = Nothing
                .T_Dt = Dt
                .T_Dgv = DGVfzb
                .T_Add_NO = True
                .T_RowHeadersVisible = False
                .T_Sumcol_Text = ""
                .T_Sumcol_hjcols = {}
                .T_table_Name = Me.Name & "." & DGVfzb.Name
                .OC_Dt_To_Dgv()
            End With
            Exit Sub
        End If

        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select [条形码],[品名],[类别],[单价],停用,bkid from [bookinfo] ")
        Select Case Find_Type
            Case "品名"
                ' And binds tighter than Or, so a name search is skipped when 书号 text is filled,
                ' or when both barcode and category are filled.
                If txtsh.Text <> "" Or TxtTxm.Text <> "" And CmbLb.Text <> "" Then Exit Sub
                ' Single quotes are doubled so the search text stays inside the SQL string
                ' literal.
                SqlStr.Append(" where [品名] like '%" & Find_str.Replace("'", "''") & "%'")
            Case "条形码"
                If txtsh.Text <> "" Or txtspmc.Text <> "" And CmbLb.Text <> "" Then Exit Sub
                SqlStr.Append(" where [条形码] like '%" & Find_str.Replace("'", "''") & "%'")
            Case "类别"
                If txtsh.Text <> "" Or TxtTxm.Text <> "" And txtspmc.Text <> "" Then Exit Sub
                SqlStr.Append(" where [类别] = '" & Find_str.Replace("'", "''") & "'")
            ' Any other type treats Find_str as a ready-made WHERE condition and appends it
            ' unchanged.
            Case Else
                SqlStr.Append(" where " & Find_str)
        End Select
        ' Appended after every branch, so each query excludes rows flagged 删除 and is sorted by 品名.
        SqlStr.Append(" and [删除]=0").Append(" order by [品名]")
        SQLreader = Nothing
        Try
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            Dt = New DataTable
            Dim Sqlrd2 As New Class_SQLRD_DT_DGV
            With Sqlrd2
                .T_Add_NO = True
                .T_Dgv = DGVfzb
                .T_Dt = Dt
                .T_RowHeadersVisible = False
                .T_SQLreader = SQLreader
                .T_Sumcol_Text = ""
                .T_Sumcol_hjcols = {}
                .T_table_Name = Me.Name & "." & DGVfzb.Name
                .OC_Sqlrd_To_Dgv()
            End With
            ' With no hits while the add button is visible, the grid keeps its default row heights
            ' and skips the display step.
            If Not SQLreader.HasRows And BtnAdd.Visible Then Exit Sub

            Call DGVHeight_Add()
            Mdl_公共子程序.Dgv_stop_disp_back(DGVfzb)
        Catch ex As Exception
            MsgBox("填写辅助查询表失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' Runs on every path, including the early Exit Sub, so the reader opened by RunSql is
            ' closed.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Multiplies each row height by 1.5 and converts the result back to an integer. A 22-pixel row
    ''' becomes 33, and a 23-pixel row gives 34.5, which VB's conversion rounds to the even value
    ''' 34.
    ''' </summary>
    Private Sub DGVHeight_Add()
        Dim kg As Decimal = 1.5
        For Cur_Row As Integer = 0 To DGVfzb.Rows.Count - 1 Step 1
            DGVfzb.Rows(Cur_Row).Height = Decimal.Multiply(DGVfzb.Rows(Cur_Row).Height, kg)
        Next
    End Sub
    ''' <summary>
    ''' A header click re-sorts the grid, so the display step is applied again to the new row order.
    ''' </summary>
    Private Sub DGVfzb_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVfzb.ColumnHeaderMouseClick
        Mdl_公共子程序.Dgv_stop_disp_back(DGVfzb)
    End Sub
    ''' <summary>
    ''' Loads the chosen product by its bkid, then lets Cur_skip move focus to the retail discount
    ''' box. Errors from the load are swallowed.
    ''' </summary>
    Private Sub DGVfzb_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVfzb.DoubleClick
        Try
            If DGVfzb.CurrentRow Is Nothing Then Exit Sub
            Call Load_Spxx(DGVfzb.CurrentRow.Cells("bkid").Value, False)
            Cur_skip()
        Catch ex As Exception
        Finally
            If TxtTxm.Text <> "" Then TxtTxm.Focus()
        End Try
    End Sub
    Private Sub DGVfzb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVfzb.KeyDown
        ' Enter reuses the double-click handler; the handler ignores its arguments, so Nothing is
        ' passed.
        If e.KeyCode = Keys.Enter Then Call DGVfzb_DoubleClick(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Stock can only be changed for a saved product. An unsaved one is offered to Save_Add, where
    ''' a returned id of 0 means the save did not happen.
    ''' </summary>
    Private Sub BtnChg_kc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg_kc.Click
        Dim bkid As Long = 0
        If LbSou_bkid.Text = "" Or LbSou_bkid.Text = "0" Then
            If MessageBox.Show("当前商品【" & TxtTxm.Text & "】还没有保存，是否要保存为新商品？", "保存", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
            bkid = Me.Save_Add(False, False)
            If bkid = 0 Then Exit Sub
            LbSou_bkid.Text = bkid.ToString
        ElseIf IsNumeric(LbSou_bkid.Text) Then
            bkid = LbSou_bkid.Text
        End If
        ' Also catches a non-numeric, non-empty id label, which leaves bkid at 0.
        If bkid = 0 Then MessageBox.Show("请先打开一个商品！") : Exit Sub
        Dim frmDoc_Chgkcsl1 As New frmDoc_Chgkcsl
        frmDoc_Chgkcsl1.Load_Spxx(bkid)
        ' The stock grid and cost price are refreshed only on OK, and only while a barcode is
        ' still showing.
        If frmDoc_Chgkcsl1.ShowDialog() = Windows.Forms.DialogResult.OK And TxtTxm.Text <> "" Then
            Call Load_Spxx_dgvkcsl(bkid)
            Txtcbj.Text = frmDoc_Chgkcsl1.Txtcbj.Text
        End If
        frmDoc_Chgkcsl1.Dispose()
    End Sub
    Private Sub Timelivdog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timelivdog.Tick
        ' Called on each timer tick with True.
        Call MyLiv.living.Check_Liv_Flag(True)
    End Sub
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call Mdl_公共子程序.Show_Help("商品档案")
    End Sub
    Private Sub Btnhelp_FDJG_Use_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnhelp_FDJG_Use.Click
        Call Mdl_公共子程序.Show_Help("门店说明")
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' Opens the column settings menu for the lookup grid under its saved layout name, at the
        ' mouse position.
        Dim FrmDgvMenu1 As New frmDgvMenu(Me, DGVfzb, Me.Name & "." & DGVfzb.Name, Nothing, Nothing)
        With FrmDgvMenu1
            .Left = MousePosition.X
            .Top = MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub Chkfzb_Lock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkfzb_Lock.CheckedChanged
        Try
            ' Returns focus to the lookup grid after the lock box is toggled. Any error from Focus
            ' is ignored.
            DGVfzb.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvhistory_pf_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvhistory_pf.DoubleClick
        If dgvhistory_pf.CurrentRow Is Nothing Then
            MsgBox("请先列出商品的记录！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The document number from the selected history row is opened as a wholesale document
        ' (Pf_zsd).
        Dim Danjubianhao As String = dgvhistory_pf.Rows(dgvhistory_pf.CurrentRow.Index).Cells("单据编号").Value.ToString
        Call Mdl_单据打开_删除.Look_YWDJ(YwDj_Type.Pf_zsd, Danjubianhao, False, False)
    End Sub
    Private Sub dgvhistory_jh_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvhistory_jh.DoubleClick
        If dgvhistory_jh.CurrentRow Is Nothing Then
            MsgBox("请先列出商品的记录！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The same as the wholesale history, but the document opens as a purchase (Jh_zsd).
        Dim Danjubianhao As String = dgvhistory_jh.Rows(dgvhistory_jh.CurrentRow.Index).Cells("单据编号").Value.ToString
        Call Mdl_单据打开_删除.Look_YWDJ(YwDj_Type.Jh_zsd, Danjubianhao, False, False)
    End Sub

    Private Sub btnState_Click(sender As System.Object, e As System.EventArgs) Handles btnState.Click
        选项ContextMenuStrip.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Toggles the option that Cur_skip reads to decide whether focus jumps to the retail discount
    ''' box.
    ''' </summary>
    Private Sub 光标模式修改零售折扣方式ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 光标模式修改零售折扣方式ToolStripMenuItem.Click
        光标模式修改零售折扣方式ToolStripMenuItem.Checked = Not 光标模式修改零售折扣方式ToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Focus moves only if the form is visible, the discount box is enabled, the option is checked,
    ''' and both the barcode and the name are filled.
    ''' </summary>
    Private Sub Cur_skip()
        If Me.Visible And Txtlszk.Enabled Then
            If 光标模式修改零售折扣方式ToolStripMenuItem.Checked Then
                If TxtTxm.Text <> "" And txtspmc.Text <> "" Then Txtlszk.Focus()
            End If
        End If
    End Sub

    Private Sub btncgjh_Click(sender As System.Object, e As System.EventArgs) Handles btncgjh.Click
        Call cgjh()
    End Sub
    ''' <summary>
    ''' Starts a purchase document for the current product, saving it first if needed, with a
    ''' quantity asked from the user.
    ''' </summary>
    Private Sub cgjh()
        Dim bkid As Long = 0

        If LbSou_bkid.Text = "" Or LbSou_bkid.Text = "0" Then
            If MessageBox.Show("当前商品【" & TxtTxm.Text & "】还没有保存，是否要保存为新商品？", "保存", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
            bkid = Me.Save_Add(False, False)
            If bkid = 0 Then Exit Sub
            LbSou_bkid.Text = bkid.ToString
        ElseIf IsNumeric(LbSou_bkid.Text) Then
            bkid = LbSou_bkid.Text
        End If

        Dim REC_num As Decimal = -1
        Dim str As String = ""

        ' InputBox returns an empty string on Cancel, which ends the action. The default answer is
        ' 1.
        str = InputBox("进货数量", "数量", 1)
        If str = "" Then
            Exit Sub
        ElseIf IsNumeric(str) = False Then
            MessageBox.Show("数量要求录入数字格式！")
            Exit Sub
        Else
            REC_num = str
        End If
        '********************************录入数据*********************************************
        Dim frmjh1 As Frmjh = Mdl_单据打开_删除.Creat_New_Windows_Cg_jh("")
        ' Nothing here means the purchase window was not created, so no data is handed over.
        If frmjh1 Is Nothing Then Exit Sub
        IN_Rec_num = 0
        ' The IN_ arrays are parallel and hold one element each. They give a price of 0 and a
        ' discount factor of 1 for this product, and IN_Add_SP on the new window reads them.
        IN_bkid = {bkid}
        IN_SL = {REC_num}
        IN_DJ = {0}
        IN_ZK = {1}
        IN_Sou_Text = {bkid.ToString}
        frmjh1.IN_Add_SP(False, True)
    End Sub

End Class
