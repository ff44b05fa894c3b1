' Lets the user set one purchase-restriction setting on every member listed in a grid handed to
' the constructor, either as a ticked list of product categories (dgvxgsp_lb) or as a list of
' individual items (DGV) picked through frmDoc_Find. On load, Clear_Val builds the DataTable
' behind DGV and fills the category grid; the add, delete and clear buttons then work on that
' bound table. BtnChg_Click turns the current choice into HY.Hyxx.Xgsp_splb or HY.Hyxx.Xgsp_bkid.
' It then, for each member card number, sets the flag in 会员信息 and replaces that member's rows in
' 会员限购商品 and 会员限购品类.
Option Compare Text
Imports System.Text
Public Class frmhyxx_chg_spxg
    Dim SqlStr As New StringBuilder
    ''' <summary>
    ''' Item table bound to DGV; Clear_Val replaces it and the clear button reassigns it from
    ''' DGV.DataSource.
    ''' </summary>
    Dim Dt As New DataTable
    Dim HY As New Class_hy
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SP As New Class_SP
    ''' <summary>
    ''' Grid of members to change; each row's 会员卡号 value keys every SQL statement in BtnChg_Click.
    ''' </summary>
    Dim DGVhylist As DataGridView
    Public Sub New(ByRef _Dgv As DataGridView)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        DGVhylist = _Dgv
        ' If the check returns False the form is closed while still being constructed, and no
        ' further setup runs.
        If OC_Check_Ygqx("更改会员", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens the finder in multi-select mode and appends each returned id not already in the table,
    ''' so picking the same item twice adds it once.
    ''' </summary>
    Private Sub btmxgsp_add_Click(sender As Object, e As EventArgs) Handles btmxgsp_add.Click
        Dim SelectForm As New frmDoc_Find
        If SelectForm Is Nothing OrElse SelectForm.IsDisposed = True Then Exit Sub
        SelectForm.Set_Window_Work_State("多选")
        SelectForm.WindowState = FormWindowState.Normal
        If SelectForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' DGV.DataSource is the DataTable bound by Clear_Val, so rows added here appear in the
            ' grid directly.
            Dim Dt_tmp As DataTable = DGV.DataSource
            For rn = 0 To SelectForm.Select_SP_2.GetUpperBound(0)
                ' Only a result of -1 from the lookup on the bkid column leads to a new row.
                If Check_DT_samp_StrVal(Dt_tmp, "bkid", SelectForm.Select_SP_2(rn).ToString) = -1 Then
                    Dim Row_add As DataRow = Dt_tmp.NewRow
                    Row_add.Item("bkid") = SelectForm.Select_SP_2(rn)
                    Dim tmptxm As String = ""
                    Dim tmppmmc As String = ""
                    Dim tmpdw As String = ""
                    Dim tmpDJ As Decimal = Nothing
                    Dim tmpDJ2 As Decimal = Nothing
                    ' The unit and second price are filled by the call but never stored in the
                    ' row.
                    SP.Get_Sp_txm_mc_dw_dj(SelectForm.Select_SP_2(rn), tmptxm, tmppmmc, tmpdw, tmpDJ, tmpDJ2)
                    Row_add.Item("条形码") = tmptxm
                    Row_add.Item("品名") = tmppmmc
                    Row_add.Item("单价") = tmpDJ
                    ' Numbered before the add, so with 3 rows present the new row gets 4.
                    Row_add.Item("序号") = Dt_tmp.Rows.Count + 1
                    Dt_tmp.Rows.Add(Row_add)
                End If
            Next
        End If

        ' The dialog form is disposed however it was closed.
        SelectForm.Dispose()
    End Sub

    ''' <summary>
    ''' Removes all selected rows, or the current row if none is selected, then renumbers 序号.
    ''' </summary>
    Private Sub btnxgsp_del_Click(sender As Object, e As EventArgs) Handles btnxgsp_del.Click
        If MessageBox.Show("您确认要删除选中的限购商品吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim HASDEL As Boolean = False
        ' Walks backwards so removing a row does not shift the indices still to be visited.
        For RN = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(RN).Selected = True Then
                DGV.Rows.RemoveAt(RN)
                HASDEL = True
            End If
        Next
        If HASDEL = False Then
            If DGV.CurrentRow IsNot Nothing Then
                DGV.Rows.Remove(DGV.CurrentRow)
                HASDEL = True
            End If
        End If
        ' Renumbers from 1; deleting row 2 of 1,2,3 leaves 1,2.
        For RN = 0 To DGV.Rows.Count - 1
            DGV.Rows(RN).Cells("序号").Value = RN + 1
        Next
        If HASDEL = False Then MsgBox("您还没有选中商品，请点击表格选择商品")
    End Sub

    Private Sub btnxgsp_cls_Click(sender As Object, e As EventArgs) Handles btnxgsp_cls.Click
        If MessageBox.Show("您确认要清空表格中的限购商品吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Clearing the bound table's rows empties the grid while keeping its columns.
        Dt = DGV.DataSource
        Dt.Rows.Clear()
        DGV.DataSource = Dt
    End Sub
    ''' <summary>
    ''' Joins ticked category names, each wrapped by "::", e.g. ticks on A and B give "::A::B::";
    ''' returns an empty string when nothing is ticked.
    ''' </summary>
    Private Function Creat_xgsp_lb_String() As String
        Dim tmpstr As String = "::"
        For Each row As DataGridViewRow In dgvxgsp_lb.Rows
            If row.Cells("参加").Value.ToString = "√" Then
                tmpstr = tmpstr & row.Cells("商品类别").Value.ToString & "::"
            End If
        Next
        If tmpstr = "::" Then
            tmpstr = ""
        End If
        Creat_xgsp_lb_String = tmpstr
    End Function
    ''' <summary>
    ''' Rebuilds the category grid with one unticked "□" row per entry of SysVal_Splb_name, in array
    ''' order.
    ''' </summary>
    Private Sub Fill_All_xgsp_lb()

        Dim Clsdgv As New Class_SQLRD_DT_DGV

        Dim table As New DataTable
        table.Columns.Add("参加", GetType(String))
        table.Columns.Add("商品类别", GetType(String))
        For x = 0 To SysVal_Splb_name.GetUpperBound(0)
            Dim Row_Add As DataRow = table.NewRow
            Row_Add("参加") = "□"
            Row_Add("商品类别") = SysVal_Splb_name(x)
            table.Rows.Add(Row_Add)
        Next
        Try
            dgvxgsp_lb.DataSource = Nothing
            Clsdgv.T_Add_NO = False
            Clsdgv.T_Dgv = dgvxgsp_lb
            Clsdgv.T_Dt = table
            Clsdgv.T_RowHeadersVisible = False
            Clsdgv.T_SQLreader = Nothing
            Clsdgv.T_Sumcol_hjcols = {}
            Clsdgv.T_Sumcol_Text = ""
            Clsdgv.T_table_Name = Me.Name & "." & dgvxgsp_lb.Name
            Clsdgv.OC_Dt_To_Dgv()
            ' Headers are made not sortable, so clicking a header does not reorder the category
            ' rows.
            For cn As Integer = 0 To dgvxgsp_lb.Columns.Count - 1
                dgvxgsp_lb.Columns(cn).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            ' On failure the message is shown and the grid is left unbound.
            MsgBox("初始化表格失败！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical) : Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' A click on the 参加 cell toggles it between "□" and "√".
    ''' </summary>
    Private Sub dgvxgsp_lb_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvxgsp_lb.CellClick
        ' Header clicks report row index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If dgvxgsp_lb.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            ' Rows whose category starts with "【" cannot be toggled here, though the select-all,
            ' invert and cancel buttons still set them.
            If dgvxgsp_lb.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") = True Then Exit Sub
            If dgvxgsp_lb.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                dgvxgsp_lb.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgvxgsp_lb.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    Private Sub btnxgsp_lb_select_allrow_Click(sender As Object, e As EventArgs) Handles btnxgsp_lb_select_allrow.Click
        For rn = 0 To dgvxgsp_lb.Rows.Count - 1
            dgvxgsp_lb.Rows(rn).Cells("参加").Value = "√"
        Next
    End Sub

    Private Sub btnxgsp_lb_select_fx_Click(sender As Object, e As EventArgs) Handles btnxgsp_lb_select_fx.Click
        For rn = 0 To dgvxgsp_lb.Rows.Count - 1
            ' Inverts each row: "□" becomes "√", and any other value becomes "□".
            If dgvxgsp_lb.Rows(rn).Cells("参加").Value = "□" Then
                dgvxgsp_lb.Rows(rn).Cells("参加").Value = "√"
            Else
                dgvxgsp_lb.Rows(rn).Cells("参加").Value = "□"
            End If
        Next
    End Sub

    Private Sub btnxgsp_lb_select_cancel_Click(sender As Object, e As EventArgs) Handles btnxgsp_lb_select_cancel.Click
        For rn = 0 To dgvxgsp_lb.Rows.Count - 1
            dgvxgsp_lb.Rows(rn).Cells("参加").Value = "□"
        Next
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        If MessageBox.Show("确认关闭当前窗口?", "退出", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Me.Close()
    End Sub

    ''' <summary>
    ''' With the checkbox off, both restriction values stay empty, so each member's flag is set
    ''' false and both restriction tables are emptied for that member.
    ''' </summary>
    Private Sub BtnChg_Click(sender As Object, e As EventArgs) Handles BtnChg.Click
        Try
            Dim SqlStr As String
            Dim HASXgsp As Integer = 0
            HY.Hyxx.Xgsp_splb = ""
            HY.Hyxx.Xgsp_bkid = Nothing
            If Chkxgsp.Checked = True Then
                If Optxgsp_lb.Checked = True Then
                    HY.Hyxx.Xgsp_splb = Creat_xgsp_lb_String()

                Else
                    ' Starts at -1 so the first kept id lands at index 0; after the loop it holds
                    ' the last used index.
                    HASXgsp = -1
                    For rn = 0 To DGV.Rows.Count - 1
                        ' Rows whose bkid is 0 are not kept.
                        If DGV.Rows(rn).Cells("bkid").Value.ToString <> 0 Then
                            HASXgsp = HASXgsp + 1
                            ' The array grows by one slot per kept id, keeping earlier entries.
                            ReDim Preserve HY.Hyxx.Xgsp_bkid(0 To HASXgsp)
                            HY.Hyxx.Xgsp_bkid(HASXgsp) = DGV.Rows(rn).Cells("bkid").Value

                        End If
                    Next
                    If HASXgsp = -1 Then HY.Hyxx.Xgsp_bkid = Nothing

                End If

            End If

            For rn = 0 To DGVhylist.Rows.Count - 1
                Dim tmphykh As String = DGVhylist.Rows(rn).Cells("会员卡号").Value
                ' Doubles single quotes so the card number stays inside its SQL string literal.
                tmphykh = Replace(tmphykh, "'", "''")

                ' Writes the checkbox state into the SQL text as a True or False literal.
                CNmain.RunSql("update 会员信息 set 限购商品 =  " & IIf(Chkxgsp.Checked = True, True, False) & " where 会员卡号='" & tmphykh & "'")
                ' Deletes before inserting, so the new list replaces the member's old one rather
                ' than merging with it.
                SqlStr = "delete * from 会员限购商品 where [会员卡号]='" & tmphykh & "'"
                CNmain.RunSql(SqlStr.ToString)
                If Not IsNothing(HY.Hyxx.Xgsp_bkid) Then
                    For hh = 0 To HY.Hyxx.Xgsp_bkid.GetUpperBound(0)
                        SqlStr = "insert into [会员限购商品] (会员卡号,bkid"
                        SqlStr = SqlStr & ") Values ("
                        SqlStr = SqlStr & "'" & tmphykh & "'"
                        SqlStr = SqlStr & "," & HY.Hyxx.Xgsp_bkid(hh)
                        SqlStr = SqlStr & ")"
                        CNmain.RunSql(SqlStr.ToString)

                    Next
                End If

                ' Category rows are cleared for every member even in item mode, so only one kind
                ' of restriction remains.
                SqlStr = "delete * from 会员限购品类 where [会员卡号]='" & tmphykh & "'"
                CNmain.RunSql(SqlStr.ToString)

                ' The whole "::"-joined string is stored as a single row.
                If HY.Hyxx.Xgsp_splb <> "" Then
                    SqlStr = "insert into [会员限购品类] (会员卡号,商品类别"
                    SqlStr = SqlStr & ") Values ("
                    SqlStr = SqlStr & "'" & tmphykh & "'"
                    SqlStr = SqlStr & ",'" & Replace(HY.Hyxx.Xgsp_splb, "'", "''") & "'"
                    SqlStr = SqlStr & ")"
                    CNmain.RunSql(SqlStr.ToString)
                End If


            Next
            ' Reports the count of all rows in the member grid.
            MsgBox("操作完成！" & vbNewLine & "共有:" & DGVhylist.Rows.Count.ToString & " 个会员被更改", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Statements run one by one with no rollback here, so members handled before an
            ' exception stay changed.
            MessageBox.Show("更改失败！" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub frmhyxx_chg_spxg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Clear_Val()
    End Sub
    ''' <summary>
    ''' Resets the form: a new empty item table, the checkbox cleared and all categories unticked.
    ''' </summary>
    Sub Clear_Val()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dt = New DataTable
            Dt.Columns.Add("序号", GetType(Integer))
            Dt.Columns.Add("条形码", GetType(String))
            Dt.Columns.Add("品名", GetType(String))
            Dt.Columns.Add("单价", GetType(Decimal))
            ' bkid is held as Long, and the add and save steps read it from this column.
            Dt.Columns.Add("bkid", GetType(Long))

            CLass_Dgv.T_Add_NO = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.OC_Dt_To_Dgv()
            ' Read-only, so the item list changes only through the add, delete and clear buttons.
            DGV.ReadOnly = True
            Chkxgsp.Checked = False
            Fill_All_xgsp_lb()
            Optxgsp_lb.Checked = True
            Optxgsp_sp.Checked = True
        Catch ex As Exception
            MsgBox("清空失败！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical) : Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Shows the category panel filling the area; the other panel gets Dock None while hidden.
    ''' </summary>
    Private Sub Optxgsp_lb_CheckedChanged(sender As Object, e As EventArgs) Handles Optxgsp_lb.CheckedChanged
        If Optxgsp_lb.Checked = True Then
            Panxgsp_sp.Visible = False
            Panxgsp_sp.Dock = DockStyle.None
            Panxgsp_lb.Visible = True
            Panxgsp_lb.Dock = DockStyle.Fill
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the handler above for the item panel; neither handler acts when its option becomes
    ''' unchecked.
    ''' </summary>
    Private Sub Optxgsp_sp_CheckedChanged(sender As Object, e As EventArgs) Handles Optxgsp_sp.CheckedChanged
        If Optxgsp_sp.Checked = True Then
            Panxgsp_lb.Visible = False
            Panxgsp_lb.Dock = DockStyle.None
            Panxgsp_sp.Visible = True
            Panxgsp_sp.Dock = DockStyle.Fill
        End If
    End Sub
End Class
