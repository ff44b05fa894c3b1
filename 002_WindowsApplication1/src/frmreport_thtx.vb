' Lists stock items whose return date falls between two picked dates and whose quantity is above
' zero, and lets the user tick rows, print, open an item and start a purchase-return document.
' Find_sp builds the SQL, runs it into a reader and hands the reader to CLass_Dgv, which fills Dt,
' adds a tick column and a sum row, and binds the result to DGV. Check_Qx then reapplies employee
' column permissions after every rebind or layout change. The "选取" column holds the tick state
' that the menu handlers change and that Cread_Data reads. Option Compare Text makes string tests
' here case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Public Class frmreport_thtx
    ''' <summary>
    ''' Shared by Find_sp and the header-click handler, so sorting acts on the table most recently
    ''' filled.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
        ' On a failed permission check the constructor returns at once, so the filter control is
        ' never filled.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_库存报警", True, "") Then Me.Close() : Return
        MyProg.Mdl_公共子程序.Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)

    End Sub
    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Assigning through the property runs its setter, so the panel height and button text
        ' match the starting hidden state.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    Private Find_SP_Window_FLag As Boolean = False
    ''' <summary>
    ''' Always set the flag through this property: the setter redraws the button and panel, while
    ''' writing the field alone leaves them stale.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet As Boolean
        Set(value As Boolean)
            Find_SP_Window_FLag = value
            Call Find_SP_Windows_Disp()

        End Set
        Get
            Return Find_SP_Window_FLag
        End Get
    End Property
    Private Sub Find_SP_Windows_Disp()

        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            ' Collapsed, the panel keeps only the height of pandj.
            Pan_find.Height = pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            ' Expanded, the panel reaches the bottom edge of the filter control.
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub
    Private Sub my_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from today to seven days ahead; each value goes through
        ' OC_format_Date text before it is set.
        DTPrq1.Value = Now().ToString(Mdl_全局变量.OC_format_Date)
        DTPrq2.Value = Now().AddDays(7).ToString(Mdl_全局变量.OC_format_Date)
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Fr As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "退货提醒", "起始时间:" & DTPrq1.Text & vbCrLf & _
                                "终止时间:" & DTPrq2.Text)
        ' Skips showing the print form if it was already disposed while being built.
        If Fr Is Nothing OrElse Fr.IsDisposed Then Return
        Fr.ShowDialog()
        Fr.Dispose()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    Sub Find_sp()
        Dim RD As OleDbDataReader = Nothing
        Dim Sqlstr, Sumcol_Text As String
        Dim Sumcol_hjcols() As String = New String(0) {"库存数量"}
        Dim Dgv_wherestr_sp As String = ""
        Sumcol_Text = "品名"
        Me.Cursor = Cursors.WaitCursor
        Try
            Sqlstr = "select bookinfo.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单位,bookinfo.单价,bookinfo.数量 as 库存数量, " & _
                "bookinfo.退货日期,bookinfo.其它属性2 as 供应商,bookinfo.最后进货时间,bookinfo.进货折扣,bookinfo.最后进货价 from bookinfo "
            ' Both bounds are inclusive and are put in as quoted text in OC_format_Date, so the
            ' query compares 退货日期 against that text form.
            Sqlstr &= " where   [bookinfo].[退货日期] >= '" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_Date) & "'"
            Sqlstr &= " and [bookinfo].[退货日期] <= '" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_Date) & "'"
            Sqlstr += " and [bookinfo].[数量] >0"

            ' Criteria in the filter control are used only while the panel is shown; hidden
            ' criteria are ignored.
            If Me.Find_SP_Window_FLag Then Dgv_wherestr_sp = Me.UC_find_windows_sp1.Get_SQLstr("", "")
            ' Parentheses keep any OR inside the filter text from escaping the preceding AND
            ' conditions.
            If Not Dgv_wherestr_sp = "" Then Sqlstr = Sqlstr & " and (" & Dgv_wherestr_sp & ")"

            Sqlstr += " order by bookinfo.bkid"

            Call Mdl_prompt.Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Sqlstr, RD)

            ' A new table on each search; the class calls must run in this order: fill from the
            ' reader, add the tick column, add the sum row, then bind.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = RD
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()

            CLass_Dgv.T_Add_Select = True
            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.OC_Dt_To_Dgv()

            ' Runs after binding, because the columns it adjusts exist only once the grid is
            ' bound.
            Call Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            ' RunSql returns the reader through RD; it is closed here even when filling throws.
            If Not IsNothing(RD) Then RD.Close()
            Me.Cursor = Cursors.Default
            Mdl_prompt.Prompt_Proc_Close()
        End Try

        Exit Sub
    End Sub
    Private Sub Check_Qx()
        Call MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, New String() {"最后进货价", "进货折扣"}, New String() {"库存数量"})
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub DGV_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Clicks on the row header column do nothing, and clicks on the column header row exit.
        If e.ColumnIndex = -1 Then
        ElseIf e.RowIndex = -1 Then
            Exit Sub
        Else
            Dim Bkid As Long, set_val As Boolean, i As Integer
            Bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(e.RowIndex).Cells("bkid").Value)
            If DGV.Columns(e.ColumnIndex).Name <> "选取" Then Exit Sub
            ' A DBNull tick becomes True; any other value is flipped.
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
            End If
            set_val = DGV.Rows(e.RowIndex).Cells("选取").Value
            ' Clicking the tick in the last row, the sum row, copies its new value to every row:
            ' with 20 rows, ticking row 19 ticks all 20.
            If e.RowIndex = DGV.Rows.Count - 1 Then
                For i = 0 To DGV.Rows.Count - 1
                    DGV.Rows(i).Cells("选取").Value = set_val
                Next
            End If
        End If

    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter opens the item in the current row.
                Call btnlooksp_Click(Me, Nothing)
            Case Keys.Space
                If DGV.CurrentRow Is Nothing Then Exit Sub
                ' Unlike a mouse click, Space leaves DBNull ticks unchanged.
                If DGV.CurrentRow.Cells("选取").Value Is System.DBNull.Value Then Exit Sub
                DGV.CurrentRow.Cells("选取").Value = Not DGV.CurrentRow.Cells("选取").Value
        End Select
    End Sub
    Private Sub 选取所有行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        Dim i As Integer
        For i = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = True
        Next

    End Sub

    Private Sub 反向选取ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 反向选取ToolStripMenuItem.Click
        Dim i As Integer
        For i = 0 To DGV.Rows.Count - 1
            ' Empty or DBNull ticks become True; the rest are flipped.
            If DGV.Rows(i).Cells("选取").Value Is Nothing Or DGV.Rows(i).Cells("选取").Value Is System.DBNull.Value Then
                DGV.Rows(i).Cells("选取").Value = True
            Else
                DGV.Rows(i).Cells("选取").Value = Not DGV.Rows(i).Cells("选取").Value
            End If
        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        Dim i As Integer
        For i = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("选取").Value = False
        Next
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Close()
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim Mobj As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        Mobj.Left = System.Windows.Forms.Control.MousePosition.X
        Mobj.Top = System.Windows.Forms.Control.MousePosition.Y
        Mobj.ShowDialog()
        Mobj.Dispose()
        ' Permissions are reapplied because the column dialog may have changed the layout.
        Call Check_Qx()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        ' The same key is passed to the fill class, the print form and the column menu.
        Return Me.Name & "." & DGV.Name
    End Function

    Private Sub btnlooksp_Click(sender As System.Object, e As System.EventArgs) Handles btnlooksp.Click
        Call Look_Doc()
    End Sub
    Private Sub Look_Doc()
        If DGV.CurrentRow Is Nothing Then MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information) : Exit Sub
        Dim cloass As New Class_SP
        ' The current row's bkid goes through its string form into a Long.
        Call cloass.OPEN_window_SP_Look(CType(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value.ToString(), Long))
    End Sub

    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the panel height following the filter control while it is shown.
        If Find_SP_Window_FLag Then Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub btnCreat_jhd_Click(sender As System.Object, e As System.EventArgs) Handles btnCreat_jhd.Click
        Call Cread_Data()
    End Sub
    ''' <summary>
    ''' Returns -1 when there are no rows, otherwise the selection dialog's DialogResult as an
    ''' integer; Cread_Data reads 2 (Cancel) as stop and 6 (Yes) as ticked rows only.
    ''' </summary>
    Private Function Select_Sp_Proc(ByVal Prompt_Flag As Boolean) As Integer
        If DGV.Rows Is Nothing Then
            If Prompt_Flag Then
                MessageBox.Show("请先在表格中查询出商品!")
            End If
            Return -1
        End If
        If DGV.Rows.Count = 0 Then
            If Prompt_Flag Then
                MessageBox.Show("请先在表格中查询出商品!")
            End If
            Return -1
        End If
        Dim sp_val As Integer
        Dim fr As New Frmselect_window
        fr.btnall.Text = "所有商品"
        fr.btnselect.Text = "选中的商品"
        sp_val = fr.ShowDialog()
        fr.Dispose()
        Return sp_val
    End Function
    Private Sub Cread_Data()

        Dim sp_val As Integer
        Dim rows As DataGridViewRow
        Dim spcol_idval_arr() As Long = Nothing
        Dim jgcol_idval_arr() As Decimal = Nothing
        Dim cnt_val As Integer = -1, cntl_vl As String = "库存数量"


        ' With prompting off, an empty grid returns -1, the loop finds nothing and the "nothing to
        ' create" message appears.
        sp_val = Me.Select_Sp_Proc(False)
        If sp_val = 2 Then Exit Sub

        For Each rows In DGV.Rows
            ' In ticked-only mode, rows whose tick is DBNull or False are skipped.
            If sp_val = 6 And (IsDBNull(rows.Cells("选取").Value) OrElse rows.Cells("选取").Value = False) Then Continue For
            ' Rows whose bkid converts to 0, such as an empty cell, are skipped.
            If OC_DbFiledVal_Ret_IntegetVal(rows.Cells("bkid").Value) = 0 Then Continue For
            cnt_val += 1
            ' Both arrays grow by one slot per kept row, so an index pairs an item id with its
            ' quantity: three kept rows give two arrays of length 3, indexes 0 to 2.
            ReDim Preserve spcol_idval_arr(cnt_val), jgcol_idval_arr(cnt_val)

            spcol_idval_arr(cnt_val) = rows.Cells("bkid").Value
            ' The second array carries stock quantity (库存数量), not a price.
            jgcol_idval_arr(cnt_val) = OC_DbFiledVal_Ret_DecimalVal(rows.Cells(cntl_vl).Value)
        Next

        If cnt_val = -1 Then
            MessageBox.Show("没有商品需要生成单据！")
        Else
            ' The paired arrays start a new document of type "采购退货".
            Call Creat_New_Windows_jh_bh(spcol_idval_arr, jgcol_idval_arr, "采购退货")
        End If
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' A right-click is passed to the shared handler with the screen cursor position.
        If e.Button = Windows.Forms.MouseButtons.Right Then Call proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, "")
    End Sub

    Private Sub btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect.Click
        ' Opens the select-all, invert and clear-ticks menu at the cursor.
        ContextMenuStripTool.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
    End Sub
End Class
