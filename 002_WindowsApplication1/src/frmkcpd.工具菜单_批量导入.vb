' Handles the stocktaking form's toolbar and tool-menu commands, most of which feed product IDs
' and quantities into the grid through Add_row. Each batch source (the input control, an Excel
' import, a product picker dialog, and database queries for products not yet counted) builds
' _Ret_Input_Val records and adds them one at a time. The longer loops run behind a frmproc_in
' progress window that stops the loop when its end flag is set, while Application.DoEvents keeps
' the window responsive. The shared Ret_Input_Val array, which From_File_In fills, is what 批量增加行
' walks, recording rejected rows for an optional report. Other commands filter grid rows by profit
' or loss, save and reload the grid as a temporary record, navigate bills, and build a saved bill
' from stock differences.
Option Compare Text
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Partial Public Class frmkcpd
    Inherits System.Windows.Forms.Form

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        ' The menu opens at the cursor's screen position, not relative to the button.
        Me.ContextMenuStrip_Look.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 查找历史单据ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim MyForm As New FrmKcpd_Find
        If MyForm Is Nothing OrElse MyForm.IsDisposed Then
        Else
            MyForm.Show()
        End If
    End Sub

    Private Sub 查看本单的操作记录ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' IIf picks the bill type: while the save button is both enabled and visible, the bill is
        ' looked up as Pd_ydd, otherwise as Pd_zsd.
        Look_Dj_Operation_History(IIf(Me.BtnSave.Enabled And Me.BtnSave.Visible, YwDj_Type.Pd_ydd, YwDj_Type.Pd_zsd), Me.Txtdjbh.Text)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        MyProg.Mdl_公共子程序.Show_Help("仓库管理")
    End Sub

    Private Sub UC_input_key1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_input_key1.KeyDown
        ' Any key reaches here; the batch add is skipped only when the text box is empty and the
        ' first pending input has Bkid 0.
        If UC_input_key1.txtbhtm.Text = "" Then
            If Ret_Input_Val(0).Bkid = 0 Then
                Exit Sub
            End If
        End If
        批量增加行(False)
    End Sub

    Private Sub UC_input_key1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles UC_input_key1.MouseClick
        批量增加行(True)
    End Sub

    ''' <summary>
    ''' 导入数据时显示进度条并控制录入报告
    ''' </summary>
    Public Sub 批量增加行(ByVal Prompt_Flag As Boolean)
        ' Arrays are reference types, so this keeps the current array reference and reassigns it
        ' after InData_Err_Init, whatever that call does to the variable.
        Dim My_List_input As _Ret_Input_Val() = Ret_Input_Val '此处是一个保护全局常量的办法
        ' The progress range is taken from the pending array before the error log is reset.
        Dim MyPro As New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)
        MyPro.Show(Me)
        InData_Err_Init()
        Ret_Input_Val = My_List_input
        Dim i As Integer
        For i = 0 To Ret_Input_Val.GetUpperBound(0)
            If MyPro.Get_End_Flag = True Then
                Exit For
            End If
            MyPro.Add_1()
            Application.DoEvents()
            ' A row that Add_row rejects is logged with its source text and its 1-based position,
            ' so the report points at the input line.
            If Add_row(Ret_Input_Val(i), False) = False Then
                InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If
        Next
        If MyPro.Visible = True Then MyPro.Close()
        If Me.DGV.Rows.Count > 0 Then
            ' Scrolls to the last row so the newest additions are in view.
            Me.DGV.FirstDisplayedScrollingRowIndex = Me.DGV.Rows.Count - 1
        End If
        ' After a full run the For loop leaves i one past the last index; for five inputs (0 to
        ' 4), i ends at 5 and is pulled back to 4. After a cancel, i stays at the index where the
        ' loop stopped.
        If i > Ret_Input_Val.GetUpperBound(0) Then
            i = Ret_Input_Val.GetUpperBound(0)
        End If
        If Prompt_Flag = True Then
            InData_Err_Disp_Report(i, "")
        End If
    End Sub

    Private Sub btnTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTool.Click
        Me.ContextMenuStrip_tool.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 显示所有行ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 显示所有行ToolStripMenuItem.Click
        Dim row As DataGridViewRow
        For Each row In Me.DGV.Rows
            row.Visible = True
        Next
    End Sub

    Private Sub 只显示有盈亏的行ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 只显示有盈亏的行ToolStripMenuItem.Click
        Dim _CurrencyManager As CurrencyManager
        ' Hiding the grid's current row while it is bound throws, so binding is suspended during
        ' the loop and resumed afterward.
        _CurrencyManager = BindingContext.Item(Me.DGV.DataSource)
        _CurrencyManager.SuspendBinding()
        Dim R As DataGridViewRow
        For Each R In Me.DGV.Rows
            ' A nonzero profit/loss quantity, positive or negative, keeps the row visible; zero
            ' hides it.
            If R.Cells("盈亏数量").Value <> 0 Then
                R.Visible = True
            Else
                R.Visible = False
            End If
        Next
        _CurrencyManager.ResumeBinding()
    End Sub

    Private Sub 将当前记录保存ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 将当前记录保存ToolStripMenuItem.Click
        Dim Temp_save_djmx() As _Temp_Save_djmx
        Temp_save_djmx = TempSave_Init(Me.DGV)
        If Temp_save_djmx Is Nothing Then Exit Sub
        Dim Title As String
        ' The timestamp in the title gives each save a separate name, down to the precision of
        ' OC_format_DateTime.
        Title = "临时文件_盘点_" & Me.Txtdjbh.Text & "_" & Now.ToString(OC_format_DateTime)
        Dim i As Integer
        ' One entry is filled per grid row, so the array from TempSave_Init must have at least
        ' DGV.Rows.Count elements.
        For i = 0 To Me.DGV.Rows.Count - 1
            Temp_save_djmx(i).ywlx = YwDj_Type.Pd_zsd
            Temp_save_djmx(i).mc = Title
            Temp_save_djmx(i).bkid = Me.DGV.Rows(i).Cells("bkid").Value

            Temp_save_djmx(i).sl = Me.DGV.Rows(i).Cells("盘点数量").Value
        Next
        Temp_DJ_Save(Temp_save_djmx)
    End Sub

    Private Sub 读回保存的记录ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 读回保存的记录ToolStripMenuItem.Click
        Me.UC_input_key1.Read_Temp_Save(YwDj_Type.Pd_zsd)
    End Sub

    Private Sub 清除商品的盘点标记ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 清除商品的盘点标记ToolStripMenuItem.Click
        Dim MyForm As New frmkcpd_cls_pd_flag
        If MyForm Is Nothing OrElse MyForm.IsDisposed Then
        Else
            ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly.
            MyForm.ShowDialog()
            MyForm.Dispose()
        End If
    End Sub

    Private Sub 导入当前仓库中未被盘点过的商品并置数量为0ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 导入当前仓库中未被盘点过的商品并置数量为0ToolStripMenuItem.Click
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            If Me.cmbck.Text = "" Then
                MessageBox.Show("请先选择盘点的仓库！")
                Me.cmbck.Focus()
                Exit Sub
            End If
            If MessageBox.Show("您确认要导入当前仓库中所有未被盘点过的商品吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' Single quotes are doubled so the warehouse name can sit inside the SQL string
            ' literal.
            Dim CkName_Sql As String = Replace(Me.cmbck.Text, "'", "''")
            Dim strSql As String = "select [bkid] from bookinfo where bkid not in ("
            strSql = strSql & "select [bkid] from [盘点过商品清单]"
            ' The empty case is already rejected above, so in practice only "所有仓库" drops the
            ' warehouse filter and checks against counted products from every warehouse; the outer
            ' list always comes from bookinfo.
            strSql = strSql & " " & IIf(Me.cmbck.Text = "" Or Me.cmbck.Text = "所有仓库", "", " where [仓库]='" & CkName_Sql & "'")
            strSql = strSql & " )"
            CNmain.RunSql(strSql, rs)
            If rs.HasRows = False Then
                MessageBox.Show("没能找到未盘点过的商品，商品已全部盘点！")
                Exit Sub
            End If
            Dim bkid() As Long = Nothing
            Dim i As Integer = -1
            ' The array grows by one per row, leaving i as the last index, or -1 if nothing was
            ' read.
            While rs.Read()
                i += 1
                ReDim Preserve bkid(i)
                bkid(i) = rs("bkid")
            End While
            ' The reader is closed once the IDs are buffered; the Finally block closes it again on
            ' the paths that return early or throw.
            If Not IsNothing(rs) Then rs.Close()

            Dim MyPro As New frmproc_in(1, i + 1)
            MyPro.Show(Me)
            For n As Integer = 0 To i
                If MyPro.Get_End_Flag = True Then
                    Exit For
                End If
                MyPro.Add_1()
                Application.DoEvents()
                ' This local shadows the shared Ret_Input_Val array, so the pending batch is left
                ' untouched.
                Dim Ret_Input_Val As _Ret_Input_Val = Nothing
                Ret_Input_Val.Bkid = bkid(n)
                Ret_Input_Val.sl = 0
                Ret_Input_Val.Bz = ""
                ' Each product is added with quantity 0; rows that Add_row rejects are skipped
                ' without a report.
                Add_row(Ret_Input_Val, False)
            Next
            If MyPro.Visible = True Then MyPro.Close()
        Catch ex As Exception
            MessageBox.Show("导入未被盘点过商品失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try

    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The right-click is passed on together with the cursor's screen position.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub 批量导入商品ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 批量导入商品ToolStripMenuItem.Click
        If Me.cmbck.Text = "" Then
            MessageBox.Show("请先选择盘点的仓库！")
            Me.cmbck.Focus()
            Exit Sub
        End If
        Dim MyForm As New frmkcpd_in_sp(Me.cmbck.Text)
        If MyForm.ShowDialog() = DialogResult.OK Then
            ' Rec_num is used as the last index, not as a count: a value of 2 adds three rows.
            For i As Integer = 0 To MyForm.Rec_num
                Dim Ret_Input_Val As _Ret_Input_Val = Nothing
                Ret_Input_Val.Bkid = MyForm.bkid(i)
                Ret_Input_Val.sl = MyForm.SL(i)
                Ret_Input_Val.Bz = ""
                Add_row(Ret_Input_Val, False)
            Next
        End If
    End Sub

    Private Sub 查看上一张单据ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 查看上一张单据ToolStripMenuItem.Click
        Look_dj_UpORDown(YwDj_Type.Pd_zsd, Txtdjbh.Text, "up")
    End Sub

    Private Sub 查看下一张单据ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 查看下一张单据ToolStripMenuItem.Click
        Look_dj_UpORDown(YwDj_Type.Pd_zsd, Txtdjbh.Text, "down")
    End Sub

    Private Sub btnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind_dj.Click
        Dim MyForm As New FrmKcpd_Find
        If MyForm Is Nothing OrElse MyForm.IsDisposed Then
        Else
            MyForm.Show()
        End If
    End Sub

    Private Sub 从Excel文件导入商品信息数量折扣ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 从Excel文件导入商品信息数量折扣ToolStripMenuItem.Click
        From_File_In()
    End Sub

    Private Sub From_File_In()
        Dim Cls_SP As New Class_SP
        Cls_SP.从文件导入商品("Excel", Con_商品信息格式范例导入商品且填写单据数量)
        ' Stops when the import produced nothing.
        If Cls_SP.Dj_Copyinfo Is Nothing Then Exit Sub
        ' Replaces the shared pending array with one sized to the imported rows, which 批量增加行 then
        ' walks.
        ReDim Ret_Input_Val(Cls_SP.Dj_Copyinfo.GetUpperBound(0))
        For i As Integer = 0 To Cls_SP.Dj_Copyinfo.GetUpperBound(0)
            Ret_Input_Val(i).Bkid = Cls_SP.Dj_Copyinfo(i).Bkid
            Ret_Input_Val(i).sl = Cls_SP.Dj_Copyinfo(i).SL
            Ret_Input_Val(i).Bz = Cls_SP.Dj_Copyinfo(i).Bz
            ' The product ID is used as the source text, so the error report names rejected rows
            ' by ID.
            Ret_Input_Val(i).Sou_Text = Cls_SP.Dj_Copyinfo(i).Bkid.ToString
        Next
        批量增加行(True)
    End Sub


#Region "查找仓库中的多余商品并生成拆零单据"
    ''' <summary>
    ''' Arrays are read from index 1 to Ret_cmp_pds, so index 0 is ignored. Each row's quantity is
    ''' current warehouse stock minus SL(i); for stock 10 and SL 7 the row gets 3. Returns "" as
    ''' soon as one row fails or on an exception, otherwise whatever Save_dj returns, so callers
    ''' test for an empty string.
    ''' </summary>
    Public Function Cread_New_dj_ToCj(ByVal CkName As String, ByVal Ret_cmp_pds As Integer, ByVal Bkid() As Long, ByVal SL() As Decimal) As String
        Try
            ' The warehouse is set before any rows are added or stock is read.
            Me.cmbck.Text = CkName

            Dim Ret_DG_List As _Ret_Input_Val = Nothing
            Dim Class_SP As New Class_SP
            For i As Integer = 1 To Ret_cmp_pds
                Ret_DG_List.Bkid = Bkid(i)
                Ret_DG_List.sl = Class_SP.Get_SP_KCSL(Bkid(i), CkName) - SL(i)
                If Add_row(Ret_DG_List, False) = False Then
                    Return ""
                End If
            Next
            ' The remark is set before saving so that Save_dj can store it with the bill.
            Me.cmbdjbz.Text = "商品拆借"
            Return Save_dj(True, False)
        Catch ex As Exception
            MessageBox.Show("建立拆借单据失败！" & vbCrLf & ex.Message)
            Return ""
        End Try
    End Function
#End Region

    Private Sub 导入当前仓库中未被盘点过的商品并置数量为0仅库存不为0的商品ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 导入当前仓库中未被盘点过的商品并置数量为0仅库存不为0的商品ToolStripMenuItem.Click
        Dim rs As OleDb.OleDbDataReader = Nothing
        Try
            If Me.cmbck.Text = "" Then
                MessageBox.Show("请先选择盘点的仓库！")
                Me.cmbck.Focus()
                Exit Sub
            End If
            If MessageBox.Show("您确认要导入当前仓库中所有未被盘点过的商品吗？" & vbCrLf & "仅限当前库存数量不为0的商品", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Dim strSql As String = ""
            ' As in the handler above, the empty case never gets this far. For all warehouses, the
            ' nonzero-stock test runs on bookinfo; for one warehouse it runs on that warehouse's
            ' rows in book仓库, and the counted-list subquery is limited to the same warehouse.
            If Me.cmbck.Text = "" Or Me.cmbck.Text = "所有仓库" Then
                strSql = "select [bkid] from bookinfo where 数量<>0 and  bkid not in ("
                strSql = strSql & "select [bkid] from [盘点过商品清单]"
                strSql = strSql & " )"
            Else
                Dim CkName_Sql As String = Replace(Me.cmbck.Text, "'", "''")
                strSql = "select [bkid] from book仓库 where 仓库='" & CkName_Sql & "' and 数量<>0 and bkid not in ("
                strSql = strSql & "select [bkid] from [盘点过商品清单] where [仓库]='" & CkName_Sql & "'"
                strSql = strSql & " )"
            End If
            CNmain.RunSql(strSql, rs)
            If rs.HasRows = False Then
                MessageBox.Show("没能找到未盘点过的商品，商品已全部盘点！")
                Exit Sub
            End If
            Dim bkid() As Long = Nothing
            Dim i As Integer = -1
            While rs.Read()
                i += 1
                ReDim Preserve bkid(i)
                bkid(i) = rs("bkid")
            End While
            If Not IsNothing(rs) Then rs.Close()

            Dim MyPro As New frmproc_in(1, i + 1)
            MyPro.Show(Me)
            For n As Integer = 0 To i
                If MyPro.Get_End_Flag = True Then
                    Exit For
                End If
                MyPro.Add_1()
                Application.DoEvents()
                Dim Ret_Input_Val As _Ret_Input_Val = Nothing
                Ret_Input_Val.Bkid = bkid(n)
                Ret_Input_Val.sl = 0
                Ret_Input_Val.Bz = ""
                ' Quantity is set to 0, and failed rows are skipped without a report.
                Add_row(Ret_Input_Val, False)
            Next
            If MyPro.Visible = True Then MyPro.Close()
        Catch ex As Exception
            MessageBox.Show("导入未被盘点过商品失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(rs) Then rs.Close()
        End Try
    End Sub

    Private Sub 批量更改商品档案ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 批量更改商品档案ToolStripMenuItem.Click
        ' The tool form receives the grid itself, so it works from the rows currently loaded.
        Dim MyForm As New FrmDoc_Tool_Chg(Me.DGV)
        If MyForm Is Nothing OrElse MyForm.IsDisposed Then
        Else
            MyForm.ShowDialog()
            MyForm.Dispose()
        End If
    End Sub
End Class
