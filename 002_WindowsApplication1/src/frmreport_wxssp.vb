' Lists products that still have stock but have not sold within the number of days set in Nudday,
' and lets the user act on them. Find_sp builds the query from the on-screen filters, loads it
' into Dt, adds a row number and a days-unsold column, and moves 其它属性2 into a 供应商 column. It then
' hands the table to CLass_Dgv, which adds the 选取 column and a sum row and binds the result to
' DGV. The bulk actions read the grid rather than Dt: the 选取 checks and the Frmselect_window
' choice decide which rows are set to 停用 inside one transaction, or which ids and stock quantities
' open a new purchase document. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Public Class frmreport_wxssp

    ''' <summary>
    ''' Set up in Find_sp; header-click sorting and the renumbering after disabling use this same
    ''' instance, so they act on the settings from the last query.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a new table on every query.
    ''' </summary>
    Private Dt As New DataTable

    Sub New()
        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        '在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' If the permission check for this report fails, the form is closed and the constructor
        ' returns early.
        If Not OC_Check_Ygqx("报表_滞销商品", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Fills the filter control and sets both date-range pairs from the shared report start and end
    ''' defaults.
    ''' </summary>
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Fill_Uc_Find_windows_Sp(Me.UC_find_windows_sp1)
        ' Calls the resize handler once so Pan_find fits the filter control before any real resize
        ' happens.
        UC_find_windows_sp1_Resize(Me, Nothing)
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()
        Me.DTPcreat_rq1.Value = Get_ReportFind_Start_Date()
        Me.DTPcreat_rq2.Value = Get_ReportFind_End_Date()
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        Dim frm As New frmprndgv(DGV, Me.Get_Tab_Dgv_Name, "滞销商品", "")
        ' The dialog is only shown if it is still usable after construction.
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp()

    End Sub
    Sub Find_sp()
        ' The query is abandoned when this check returns False.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub

        Dim ColName As String = "品名"
        Dim hjcols() As String = {"库存数量"}
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Dim strPP_SPStr, jssj As String
        strPP_SPStr = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Sql = ""
            Dim dtToday As Date = Today
            ' The cutoff is Nudday days before today. With Nudday at 0, the cutoff is the end of
            ' today, so every stocked product qualifies.
            Dim enddt = dtToday.AddDays(Nudday.Value * -1)


            ' The time part is appended to the date format, so a sale at any moment of the cutoff
            ' day still counts as old enough.
            jssj = enddt.ToString(Mdl_全局变量.OC_format_Date & " 23:59:59")
            Sql = "select bookinfo.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2 ,bookinfo.单位,bookinfo.单价,bookinfo.零售折扣,bookinfo.批发折扣1,bookinfo.批发折扣2,bookinfo.进货折扣,出版社,bookinfo.数量 as 库存数量"
            Sql &= ",bookinfo.[建档时间],bookinfo.[最后变更时间],bookinfo.最后进货时间,最后销售时间 "
            Sql &= " from bookinfo "
            ' Keeps products that were never sold or were last sold on or before the cutoff, and
            ' only those with stock above zero.
            Sql &= " where  ( 最后销售时间 is null or 最后销售时间<='" & jssj & "' ) and bookinfo.数量>0 "
            ' When checked, products that have never been purchased (empty or null last purchase
            ' time) are left out.
            If chkNoDisp_NOjhsp.Checked Then Sql &= " and  最后进货时间<>'' and not(最后进货时间 is null)"
            ' The control's condition is wrapped in parentheses so any OR inside it stays within
            ' the AND chain.
            strPP_SPStr = UC_find_windows_sp1.Get_SQLstr("", "")
            If Not strPP_SPStr = "" Then
                Sql &= " and  (" & strPP_SPStr & ")"
            End If

            ' When the control is not showing disabled products, only rows with 停用 false are kept.
            If UC_find_windows_sp1.Disp_State_Flag = False Then
                Sql &= " and 停用 =false"
            End If
            '商品进货时间范围
            If Me.chksp_last_jhsj.Checked Then
                ' Both ends of the range are inclusive.
                Sql &= " and    最后进货时间 >='" & Me.DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "' and 最后进货时间 <='" & Me.DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "'"
            End If
            '创建时间范围
            If Me.chksp_creat_sj.Checked Then
                Sql &= " and    建档时间 >='" & Me.DTPcreat_rq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "' and 建档时间 <='" & Me.DTPcreat_rq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "'"
            End If
            Sql &= " order by bookinfo.品名"
            '查询-------------------------------------------------------------------------------
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Sql, Dr)
            Dt = New DataTable
            Dt.Load(Dr)
            Dim XH = 0
            ' 序号 is inserted as the first column and numbered 1..n in 品名 order.
            Dt.Columns.Add("序号", GetType(Int32)).SetOrdinal(0)
            Dt.Columns.Add("未销售天数", GetType(String))
            For Each Dr0 As DataRow In Dt.Rows
                XH += 1
                Dr0("序号") = XH
                ' Rows with no valid last-sale date show "未销售过". Otherwise the time part is
                ' dropped before DateDiff counts days, so a sale at 18:00 three days ago gives 3.
                ' The column is String so it can hold both forms.
                If IsDate(Dr0("最后销售时间")) = False Then
                    Dr0("未销售天数") = "未销售过"
                Else
                    Dr0("未销售天数") = DateDiff(DateInterval.Day, CDate(CDate(Dr0("最后销售时间")).ToString(OC_format_Date)), Today).ToString
                End If

            Next

            '以下是显示---------------------------------------------
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            ' The sum row's label goes in the 品名 column, and only 库存数量 is totalled.
            CLass_Dgv.T_Sumcol_Text = ColName
            CLass_Dgv.T_Sumcol_hjcols = hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            '-----------表格添加一个隐藏的供应商列-将其它属性2列数据填入-----------------------
            If Not Check_Dt_ColName_Exist_Flag(Dt, "供应商") Then Dt.Columns.Add("供应商", GetType(String))
            For i = 0 To Dt.Rows.Count - 1
                If Dt.Rows(i).RowState = DataRowState.Deleted Then
                    Continue For
                End If
                Dt.Rows(i)("供应商") = Dt.Rows(i)("其它属性2")
            Next

            ' Removed only after the copy, so the grid shows the data under 供应商 alone.
            Dt.Columns.Remove("其它属性2")
            '--------------------------------------------------
            CLass_Dgv.T_Add_Select = True
            ' The select column and sum row are added before binding. Other handlers treat the
            ' grid's last row apart: clicking its 选取 cell copies the value to every row, and the
            ' disable loop starts one row above it.
            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' Column rules are applied after every bind.
            Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed in Finally even when loading fails, and the cursor and prompt
            ' are restored.
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub
    Private Sub Check_Qx()
        Dim ColNames() As String = {"进货折扣"}
        Dim ColNames2() As String = {"库存数量"}

        ' Passes the 进货折扣 and 库存数量 column lists to Set_DGV_YgQx for this grid.
        Set_DGV_YgQx(Me.DGV, ColNames, ColNames2)


    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Header clicks go to CLass_Dgv with the column index.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Clicks on header cells (index -1) are ignored.
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        Dim bkid As Long
        Dim Flag As Boolean
        bkid = OC_DbFiledVal_Ret_LongVal(Me.DGV.Rows(e.RowIndex).Cells("bkid").Value)
        If Not Me.DGV.Columns(e.ColumnIndex).Name = "选取" Then
            Exit Sub
        End If
        '设置单元格值
        If IsDBNull(Me.DGV.Rows(e.RowIndex).Cells("选取").Value) Then
            Me.DGV.Rows(e.RowIndex).Cells("选取").Value = True
        Else
            Me.DGV.Rows(e.RowIndex).Cells("选取").Value = Not Me.DGV.Rows(e.RowIndex).Cells("选取").Value
        End If
        Flag = Me.DGV.Rows(e.RowIndex).Cells("选取").Value
        '设置全部选中值
        If e.RowIndex = Me.DGV.Rows.Count - 1 Then
            For i = 0 To Me.DGV.Rows.Count - 1
                Me.DGV.Rows(i).Cells("选取").Value = Flag
            Next
        End If
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter opens the current product, the same as the view button.
                Me.btnlooksp_Click(Me, Nothing)

            Case Keys.Space
                '-------------设置选中标记开始-----------------------------------------------------------------
                If Me.DGV.CurrentRow Is Nothing Then Exit Sub
                ' Unlike the mouse click, Space leaves a DBNull check unchanged and only toggles
                ' existing True/False values.
                If Me.DGV.CurrentRow.Cells("选取").Value Is DBNull.Value Then
                    Exit Sub
                End If
                Me.DGV.CurrentRow.Cells("选取").Value = Not Me.DGV.CurrentRow.Cells("选取").Value
                '-------------设置选中标记结束---------------------------------------------------


        End Select

    End Sub
    Private Sub 选取所有行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        For i = 0 To DGV.Rows.Count - 1
            Me.DGV.Rows(i).Cells("选取").Value = True
        Next
    End Sub

    Private Sub 反向选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 反向选取ToolStripMenuItem.Click
        For i = 0 To DGV.Rows.Count - 1
            ' Nothing or DBNull becomes True; True and False are swapped.
            If DGV.Rows(i).Cells("选取").Value Is Nothing Or DGV.Rows(i).Cells("选取").Value Is DBNull.Value Then
                DGV.Rows(i).Cells("选取").Value = True
            Else
                DGV.Rows(i).Cells("选取").Value = Not DGV.Rows(i).Cells("选取").Value
            End If

        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        For i = 0 To DGV.Rows.Count - 1
            Me.DGV.Rows(i).Cells("选取").Value = False
        Next

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The settings dialog opens at the mouse position. Check_Qx runs after it closes so its
        ' column rules apply to the grid as it is then.
        Dim frm As New frmDgvMenu(Me, DGV, Me.Get_Tab_Dgv_Name, Nothing, Nothing)
        frm.Left = Control.MousePosition.X
        frm.Top = Control.MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()

        Check_Qx()
    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        Dim tabname As String
        ' Gives "formname.gridname", the key shared by printing, grid settings and CLass_Dgv.
        tabname = Me.Name & "." & DGV.Name
        Return tabname
    End Function

    '查看商品弹出商品信息
    Private Sub btnlooksp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnlooksp.Click

        look_Doc()
    End Sub
    Private Sub look_Doc()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim spClass As New Class_SP
        ' The current row's bkid is read as text and converted with CLng, so an empty bkid cell
        ' throws here.
        spClass.OPEN_window_SP_Look(CLng(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value.ToString))


    End Sub
    ''' <summary>
    ''' Returns -1 when the grid has no rows; otherwise it returns the Frmselect_window result as an
    ''' Integer. Callers exit on 2 (DialogResult.Cancel), use only checked rows on 6
    ''' (DialogResult.Yes), and process every row for any other value, including -1.
    ''' </summary>
    Private Function Select_Sp_Proc(ByVal Prompt_Flag As Boolean) As Integer
        If DGV.Rows Is Nothing Then
            If Prompt_Flag Then MessageBox.Show("请先在表格中查询出商品!")
            Return -1
        End If
        If Me.DGV.Rows.Count = 0 Then
            If Prompt_Flag Then MessageBox.Show("请先在表格中查询出商品!")
            Return -1
        End If
        Using form As New Frmselect_window
            form.btnall.Text = "所有商品"
            form.btnselect.Text = "选中的商品"
            Return form.ShowDialog
        End Using
    End Function
    '置商品停用
    Private Sub btnSet_StopFlag_Click(sender As Object, e As EventArgs) Handles btnSet_StopFlag.Click
        ' No cell is current while rows are removed below.
        Me.DGV.CurrentCell = Nothing
        Dim Select_Flag As Integer
        Select_Flag = Select_Sp_Proc(False)
        If Select_Flag = 2 Then Exit Sub
        Dim spClass As New Class_SP
        Dim Exist_Select_Row_Flag As Boolean = False '存在选中行的标记
        Dim sp_ids() As Long = {}
        Dim sp_id_index As Integer = -1

        ' Walks backwards so RemoveAt does not shift rows not yet visited, and starts one row
        ' above the last so that row is never touched. Rows with bkid 0 are skipped. With 0 rows
        ' the loop runs from -2 to 0 and does nothing, and the message below appears.
        For i = DGV.Rows.Count - 2 To 0 Step -1
            If Select_Flag = 6 And (IsDBNull(DGV.Rows(i).Cells("选取").Value) OrElse DGV.Rows(i).Cells("选取").Value = False) Then Continue For
            If Not OC_DbFiledVal_Ret_IntegetVal(DGV.Rows(i).Cells("bkid").Value) = 0 Then
                sp_id_index += 1
                ReDim Preserve sp_ids(sp_id_index)
                sp_ids(sp_id_index) = DGV.Rows(i).Cells("bkid").Value
                DGV.Rows.RemoveAt(i)
                Exist_Select_Row_Flag = True '存在选中行的标记
            End If
        Next

        If Exist_Select_Row_Flag = False Then
            MessageBox.Show("没有选中商品需要删除！")
            Exit Sub
        End If
        '重新填入序号
        CLass_Dgv.OC_Dgv_XH_rewrite()
        '删除
        Try
            ' All updates share one transaction, so any failure rolls every one back. The removed
            ' grid rows are not restored.
            CNmain.BeginTransaction()
            For i = 0 To sp_id_index
                CNmain.RunSql("update bookinfo set 停用=true where bkid =" & sp_ids(i))

            Next
            CNmain.Commit()
            If Exist_Select_Row_Flag Then
                MsgBox("操作完成！", MsgBoxStyle.Information)
            Else
                MsgBox("您还没有选中商品，请点击表格选择商品")
            End If
        Catch ex As Exception
            CNmain.Rollback()
            MessageBox.Show("操作失败！" & vbCrLf & vbCrLf & ex.Message)

        End Try

    End Sub

    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' The panel height equals the filter control's bottom edge.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    Private Sub btncreat_cgth_Click(sender As Object, e As EventArgs) Handles btncreat_cgth.Click
        Cread_Data()
    End Sub
    ''' <summary>
    ''' Collects ids and stock quantities into parallel arrays with the same index, in grid order.
    ''' Three checked rows with stock 5, 0 and 12 give sl = {5, 0, 12}. Unlike the disable loop,
    ''' this one includes the last row, and rows with bkid 0 are skipped.
    ''' </summary>
    Private Sub Cread_Data()
        Dim Select_Flag As Integer
        Select_Flag = Select_Sp_Proc(False)
        If Select_Flag = 2 Then Exit Sub
        Dim colname As String = "库存数量"
        Dim sp_ids() As Long = Nothing
        Dim sl() As Decimal = Nothing
        Dim sp_id_index As Integer = -1

        For Each dgvrow As DataGridViewRow In DGV.Rows
            If Select_Flag = 6 And (IsDBNull(dgvrow.Cells("选取").Value) OrElse dgvrow.Cells("选取").Value = False) Then Continue For
            If Not OC_DbFiledVal_Ret_IntegetVal(dgvrow.Cells("bkid").Value) = 0 Then
                sp_id_index += 1
                ReDim Preserve sp_ids(sp_id_index)
                ReDim Preserve sl(sp_id_index)
                sp_ids(sp_id_index) = dgvrow.Cells("bkid").Value
                sl(sp_id_index) = OC_DbFiledVal_Ret_DecimalVal(dgvrow.Cells(colname).Value)
            End If

        Next
        If sp_id_index = -1 Then
            MessageBox.Show("没有商品需要生成单据！")
            Exit Sub
        End If
        '单据打开-新窗口打开进货单
        Creat_New_Windows_jh_bh(sp_ids, sl, "")
    End Sub

    '供应商
    Private Sub btndispgys_Click(sender As Object, e As EventArgs) Handles btndispgys.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Exit Sub inside Try still runs Finally, so the cursor is restored.
            If MessageBox.Show("此操作会在表格的【供应商】列显示与商品发生过采购业务的【供应商名称与价格】,您确认要继续吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
            Dim spClass As New Class_SP
            For Each dgvrow As DataGridViewRow In DGV.Rows
                ' Overwrites each 供应商 cell, which held 其它属性2, with the supplier text for that
                ' product. If a bkid cannot be converted, the Catch stops the loop, leaving
                ' earlier rows already updated.
                dgvrow.Cells("供应商").Value = spClass.Get_SpJh_ALLGys_Mc_Jhj_Text(CLng(OC_DbFiledVal_Ret_StrVal(dgvrow.Cells("bkid").Value)))
            Next
        Catch ex As Exception
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-clicks on the grid are handed to proc_dgv_mouse_right with the screen
            ' position.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If

    End Sub

    Private Sub btnselect_Click(sender As Object, e As EventArgs) Handles btnselect.Click
        ' Shows the select-all, invert and clear menu at the mouse position.
        ContextMenuStripTool.Show(MousePosition.X, MousePosition.Y)
    End Sub
End Class
