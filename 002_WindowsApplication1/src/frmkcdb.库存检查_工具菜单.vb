' Handles the toolbar and menu actions of the stock transfer form. Check_kc reloads a saved
' document's lines into the shared Check_Kcsl_Bkid and Check_Kcsl_SL arrays and has Class_SP test
' them for negative stock. The shared Ret_Input_Val array is filled by the input control or by an
' mdb import, then 批量增加行 turns it into grid rows. Other handlers merge duplicate item rows, export
' rows through Class_SP, move between documents and open helper windows. Option Compare Text makes
' string comparisons such as Work_Type = "作废" ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData
Imports WindowsApplication1.MyTempSave

Partial Public Class frmkcdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False if the document is missing, the stock check fails or an exception occurs. When
    ''' voiding ("作废"), quantities are negated first: voiding lines of 5 and 3 passes -5 and -3 to
    ''' SPKC_Check_FKC.
    ''' </summary>
    Private Function Check_kc(ByVal djbh As String, ByVal Work_Type As String) As Boolean
        Dim OleDbRead As OleDb.OleDbDataReader = Nothing
        Dim ck As String = ""
        Dim i As Integer = 0
        Try
            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select 调拨方向,bkid,仓库,调拨数量,作废  from [调拨单] ")
            ' Single quotes are doubled so the document number stays inside the SQL literal, e.g.
            ' O'1 becomes 'O''1'.
            SqlStr.Append(" where [单据编号]='").Append(Replace(djbh, "'", "''")).Append("'")
            CNmain.RunSql(SqlStr.ToString, OleDbRead)
            ' The early Return still passes through Finally, so the reader is closed.
            If OleDbRead.HasRows = False Then MsgBox("单据不存在！") : Return False
            ' Reset to one element so entries left from an earlier call are dropped; the loop then
            ' grows both arrays in step.
            ReDim Check_Kcsl_Bkid(0)
            ReDim Check_Kcsl_SL(0)

            i = 0
            While OleDbRead.Read
                ' Overwritten on each row, so the warehouse of the last row read is the one
                ' checked.
                ck = OleDbRead.Item("仓库")
                ReDim Preserve Check_Kcsl_Bkid(i)
                ReDim Preserve Check_Kcsl_SL(i)
                Check_Kcsl_Bkid(i) = OleDbRead.Item("bkid")
                Check_Kcsl_SL(i) = OleDbRead.Item("调拨数量")
                i = i + 1
            End While
            If Work_Type = "作废" Then
                For j As Integer = 0 To i - 1
                    Check_Kcsl_SL(j) *= -1
                Next
            End If
            Dim SP As New Class_SP
            If SP.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, ck, True) = False Then Return False
            Return True
        Catch ex As Exception
            MsgBox("单据检测负库存失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False
        Finally
            ' Runs on every exit path, including the early Returns above.
            If IsNothing(OleDbRead) = False Then OleDbRead.Close()
        End Try

    End Function
    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        ContextMenuStrip_Look.Show(MousePosition.X, MousePosition.Y)
    End Sub
    Private Sub 查找历史单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmFind = New frmkcdb_find
        If (frmFind Is Nothing OrElse frmFind.IsDisposed) Then
        Else
            frmFind.Show()
        End If
    End Sub

    Private Sub 查看本单的操作记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Db_ydd is used only when the Save button is both enabled and visible; otherwise Db_zsd.
        Look_Dj_Operation_History(IIf(BtnSave.Enabled And BtnSave.Visible, YwDj_Type.Db_ydd, YwDj_Type.Db_zsd), Txtdjbh.Text)
    End Sub
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("仓库管理")
    End Sub
    Private Sub UC_input_key1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_input_key1.KeyDown
        ' Returns only when the code box is empty and the first pending entry has Bkid 0;
        ' otherwise it adds the pending rows with no error report.
        If UC_input_key1.txtbhtm.Text = "" Then If Ret_Input_Val(0).Bkid = 0 Then Exit Sub
        批量增加行(False)
    End Sub
    Private Sub UC_input_key1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UC_input_key1.MouseClick
        批量增加行()
    End Sub
    ''' <summary>
    ''' Adds one grid row per Ret_Input_Val entry behind a progress window and collects failures for
    ''' an error report. The array reference is saved and restored around InData_Err_Init in case
    ''' that call replaces it.
    ''' </summary>
    Private Sub 批量增加行(Optional ByVal Prompt_Flag As Boolean = True)
        Dim RetSave() As _Ret_Input_Val = Ret_Input_Val
        Dim pr As New frmproc_in(1, UBound(Ret_Input_Val) + 1) : pr.Show(Me)
        InData_Err_Init()
        Ret_Input_Val = RetSave
        Dim i As Integer = 0
        For i = 0 To UBound(Ret_Input_Val)
            ' Stopping the progress window ends the loop, leaving i at the entry that was not
            ' added.
            If pr.Get_End_Flag = True Then Exit For
            pr.Add_1()
            Application.DoEvents()
            ' Failures are logged with their source text and 1-based position.
            If Add_row(Ret_Input_Val(i), False) = False Then
                InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If
        Next
        If pr.Visible = True Then pr.Close()
        If DGV.Rows.Count > 0 Then DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
        ' After a full loop i is one past UBound (three entries leave i = 3), so it is clamped to
        ' 2 before the report.
        If i > UBound(Ret_Input_Val) Then i = UBound(Ret_Input_Val)
        If Prompt_Flag = True Then InData_Err_Disp_Report(i, "") '弹出窗体
    End Sub
    Private Sub btnTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTool.Click
        ContextMenuStrip_tool.Show(MousePosition.X, MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Every later row with the same nonzero bkid is summed into the first one, then marked with
    ''' bkid 0. Rows 7 (qty 2), 9, 7 (qty 3) give row one qty 5, and count becomes 1. Zeroed rows
    ''' fail the nonzero test, so they are never merged twice.
    ''' </summary>
    Private Sub 相同商品进行合并ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 相同商品进行合并ToolStripMenuItem.Click
        If MessageBox.Show("您确认要对相同的商品合并为一行吗？", "合并", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim count As Integer = 0
        For j = 0 To DGV.Rows.Count - 2
            For k = j + 1 To DGV.Rows.Count - 1
                If DGV.Rows(j).Cells("bkid").Value = DGV.Rows(k).Cells("bkid").Value AndAlso DGV.Rows(j).Cells("bkid").Value <> 0 Then
                    DGV.Rows(j).Cells("调拨数量").Value += DGV.Rows(k).Cells("调拨数量").Value
                    DGV.Rows(j).Cells("码洋").Value += DGV.Rows(k).Cells("码洋").Value
                    DGV.Rows(j).Cells("实洋").Value += DGV.Rows(k).Cells("实洋").Value
                    DGV.Rows(k).Cells("bkid").Value = 0
                    count += 1
                End If
            Next
        Next
        ' Runs backwards so RemoveAt does not shift rows still to be visited. Any row whose bkid
        ' was already 0 is removed too.
        For j = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(j).Cells("bkid").Value = 0 Then DGV.Rows.RemoveAt(j)
        Next

        ' Row numbers and document totals are rebuilt only when rows were merged.
        If count > 0 Then
            Class_Dgv.OC_Dgv_XH_rewrite()
            Re_Creat_ALL(TempSave_Djbh_Rq, "", cmbck.Text, YwDj_Type.Db_zsd, False, DGV)
        End If
        MessageBox.Show("合并操作完成，共将 " & count & " 行记录进行了合并", "相同合并", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub CmbDrDc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPrq.KeyDown, cmbck.KeyDown, CmbDrDc.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
            ' Enter on the date picker also puts the cursor in the code input box when it is
            ' shown.
            If sender.name = DTPrq.Name Then If UC_input_key1.Visible = True Then UC_input_key1.txtbhtm.Focus()
        End If
    End Sub
    Private Sub CmbDrDc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDrDc.SelectedIndexChanged
        ' Sets the panel colour and hint text for each direction. Any other text leaves them
        ' unchanged.
        Select Case CmbDrDc.Text
            Case "调出"
                Pan_btn.BackColor = Color.Red
                lbreadme.Text = "调货给客户，库存减少"
            Case "调入"
                Pan_btn.BackColor = Color.Silver
                lbreadme.Text = "向客户调货，库存增加"
            Case ""
                Pan_btn.BackColor = Color.Silver
                lbreadme.Text = "调拨单不会与客户发生往来款，" & vbCrLf & "只进行统计商品的调拨数量"
        End Select
    End Sub
    ''' <summary>
    ''' Copies each grid row's bkid, quantity, cost price and note into Dj_Copyinfo, with discount
    ''' fixed at 1. Copybkid holds the same bkids in the same order.
    ''' </summary>
    Private Sub 复制商品与单据到mdb文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制商品与单据到mdb文件ToolStripMenuItem.Click
        Dim CopySP As New Class_SP
        Dim Copybkid(0) As Long
        Dim i As Integer = -1
        For Each dr As DataGridViewRow In DGV.Rows
            i += 1
            ReDim Preserve CopySP.Dj_Copyinfo(i)
            CopySP.Dj_Copyinfo(i).Bkid = dr.Cells("bkid").Value
            CopySP.Dj_Copyinfo(i).SL = dr.Cells("调拨数量").Value
            CopySP.Dj_Copyinfo(i).Dj = dr.Cells("成本单价").Value
            CopySP.Dj_Copyinfo(i).Zk = 1
            CopySP.Dj_Copyinfo(i).Bz = dr.Cells("备注").Value

            ReDim Preserve Copybkid(i)
            Copybkid(i) = dr.Cells("bkid").Value
        Next
        ' i stays -1 only when the grid had no rows.
        If i = -1 Then MessageBox.Show("没有商品可以复制！") : Exit Sub
        CopySP.导出商品与单据到MDB(Copybkid, True)
    End Sub
    Private Sub 从mdb文件导入商品与单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从mdb文件导入商品与单据ToolStripMenuItem.Click
        Dim CopySP As New Class_SP
        CopySP.从文件导入商品("mdb", "单据")
        ' Returns when the import left Dj_Copyinfo as Nothing.
        If IsNothing(CopySP.Dj_Copyinfo) = True Then Exit Sub
        ReDim Ret_Input_Val(UBound(CopySP.Dj_Copyinfo))

        For i = 0 To UBound(CopySP.Dj_Copyinfo)
            Ret_Input_Val(i).Bkid = CopySP.Dj_Copyinfo(i).Bkid
            Ret_Input_Val(i).sl = CopySP.Dj_Copyinfo(i).SL
            Ret_Input_Val(i).Dj = CopySP.Dj_Copyinfo(i).Dj
            Ret_Input_Val(i).Zk = CopySP.Dj_Copyinfo(i).Zk
            Ret_Input_Val(i).Bz = CopySP.Dj_Copyinfo(i).Bz
            ' The bkid text becomes the source text, so failed rows can be identified in the error
            ' list.
            Ret_Input_Val(i).Sou_Text = CopySP.Dj_Copyinfo(i).Bkid.ToString
        Next
        批量增加行(False)
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
    Private Sub 查看上一张单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看上一张单据ToolStripMenuItem.Click
        Look_dj_UpORDown(YwDj_Type.Db_zsd, Txtdjbh.Text, "up")
    End Sub

    Private Sub 查看下一张单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 查看下一张单据ToolStripMenuItem.Click
        Look_dj_UpORDown(YwDj_Type.Db_zsd, Txtdjbh.Text, "down")
    End Sub

    Private Sub btnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind_dj.Click
        Dim frmFind = New frmkcdb_find
        If (frmFind Is Nothing OrElse frmFind.IsDisposed) Then
        Else
            frmFind.Show()
        End If
    End Sub

    ''' <summary>
    ''' Index -1 means a header cell was clicked. A click on 选取 toggles it, and a DBNull value
    ''' becomes True.
    ''' </summary>
    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        If e.ColumnIndex = -1 Then Exit Sub '超出表格边界不保存
        If e.RowIndex = -1 Then Exit Sub '超出表格边界不保存
        Dim Bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)
        If DGV.Columns(e.ColumnIndex).Name = "选取" Then
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) = True Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens a modal window over the grid and disposes it after it closes.
    ''' </summary>
    Private Sub 批量更改商品档案ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改商品档案ToolStripMenuItem.Click
        Dim StockChg = New FrmDoc_Tool_Chg(DGV)
        If (StockChg Is Nothing OrElse StockChg.IsDisposed) Then
        Else
            StockChg.ShowDialog()
            StockChg.Dispose()
        End If
    End Sub
End Class
