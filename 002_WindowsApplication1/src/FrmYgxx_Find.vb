' Lists records from the [员工信息] table in DGV, filtered by partial matches on the 工号 and 姓名 boxes,
' and lets the user add, edit and delete them. Add and edit open frmygxx as a dialog, and the list
' is reloaded afterwards, so DGV reflects the database again. Grid binding and row renumbering go
' through the shared CLass_Dgv instance. On close, settings are reread and the logged-in 工号 is
' checked again, because edits or deletions made here may have removed or regrouped it. Option
' Compare Text makes string comparisons such as the "管理员" check case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class FrmYgxx_Find
    ''' <summary>
    ''' Kept at form level so the sort and delete handlers can renumber the grid that Disp_yg_list
    ''' bound.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") Then
            Me.Close()
            Exit Sub
        End If

    End Sub
    Private Sub FrmYgxx_find_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Disp_yg_list()
    End Sub

    Private Sub FrmYgxx_Find_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The settings are reread before the login check, so that check uses the current values.
        SysVal_read("员工")

        Check_Curr_Gh_Exist()
    End Sub
    '====================================
    Public Sub Disp_yg_list()
        Dim OleDbDr As OleDbDataReader = Nothing

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select 工号,姓名,用户组, 有效 as 有效10  ,学历, 联系电话,入职日期, [简介] from [员工信息] ")

            ' With an empty box the clause still reads like '%', so the 姓名 filter can always be
            ' appended with "and". Quotes are doubled, so typing 01 gives where [工号] like '%01%'.
            If Txtgh.Text <> "" Then
                SqlStr.Append(" where [工号] like '%").Append(Replace(Txtgh.Text, "'", "''")).Append("%'")
            Else
                SqlStr.Append(" where [工号] like '%'")
            End If

            If Txtxm.Text <> "" Then
                SqlStr.Append(" and [姓名] like '%").Append(Replace(Txtxm.Text, "'", "''")).Append("%'")
            End If
            SqlStr.Append("order by  [工号]")
            cnmain.RunSql(SqlStr.ToString, OleDbDr)

            Dt = New DataTable
            Dt.Load(OleDbDr)
            ' The raw 有效 value is read as 有效10 and turned into a Boolean column at position 3. For
            ' example, 0 becomes False and 1 or -1 becomes True. The numeric column is then
            ' dropped, so the grid shows a checkbox under the original name.
            Dt.Columns.Add("有效", GetType(Boolean)).SetOrdinal(3)
            For i = 0 To Dt.Rows.Count - 1
                Dt.Rows(i)("有效") = IIf(OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("有效10")) = 0, False, True)
            Next
            Dt.Columns.Remove("有效10")


            ' T_table_Name becomes a key such as "FrmYgxx_Find.DGV".
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = New String() {}
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' This still runs when the Catch block exits early, so the reader is always closed and
            ' the cursor is always reset.
            If Not IsNothing(OleDbDr) Then OleDbDr.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    '=====================
    Private Sub BtnFind_Click(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Disp_yg_list()
    End Sub
    '====================
    Private Sub Btnadd_Click(sender As System.Object, e As System.EventArgs) Handles Btnadd.Click
        Dim LastusergroupChoise As String = ""
        Dim lastxlchoise As String = ""

        ' Blank add dialogs keep reopening until one is cancelled, so several employees can be
        ' entered in a row. The last chosen user group and education are carried into the next
        ' form, and the grid is refreshed only once, after the loop ends.
        While True
            Dim Ygxx As New frmygxx
            Ygxx.Load_ygxx("")

            Ygxx.cmbusergroup.Text = LastusergroupChoise
            Ygxx.CmbXL.Text = lastxlchoise
            If Ygxx.ShowDialog = Windows.Forms.DialogResult.OK Then
                LastusergroupChoise = Ygxx.cmbusergroup.Text
                lastxlchoise = Ygxx.CmbXL.Text
                Ygxx.Dispose()
            Else
                Ygxx.Dispose()
                Exit While
            End If
        End While

        Disp_yg_list()
    End Sub
    Private Sub Btnchg_Click(sender As System.Object, e As System.EventArgs) Handles Btnchg.Click
        Chg_ygxx()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' After a header-click sort, the sequence-number column is rewritten to match the new row
        ' order.
        CLass_Dgv.OC_Dgv_XH_rewrite()
    End Sub
    Private Sub DGV_DoubleClick(sender As Object, e As System.EventArgs) Handles DGV.DoubleClick
        Chg_ygxx()
    End Sub

    Private Sub Chg_ygxx()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选取一个员工！")
            Exit Sub
        End If
        Dim gh As String = ""

        ' The selected 工号 is passed to Load_ygxx. An empty string is what Btnadd passes for a new
        ' record.
        gh = DGV.CurrentRow.Cells("工号").Value.ToString
        Dim Ygxx As New frmygxx
        Ygxx.Load_ygxx(gh)
        If Ygxx.ShowDialog = Windows.Forms.DialogResult.OK Then
            Disp_yg_list()
        End If
        Ygxx.Dispose()
    End Sub
    '======================
    Private Sub Btndel_Click(sender As System.Object, e As System.EventArgs) Handles Btndel.Click
        If MsgBox("您确认要删除这些选中的员工吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim flag_ExistadminUsergroup As Boolean = False
        ' Only the rows currently in DGV are examined. The delete goes ahead only if at least one
        ' unselected row belongs to the 管理员 group.
        For Each dgvr As DataGridViewRow In DGV.Rows
            If dgvr.Selected = False Then
                If dgvr.Cells("用户组").Value.ToString = "管理员" Then
                    flag_ExistadminUsergroup = True
                    Exit For
                End If
            End If
        Next
        If flag_ExistadminUsergroup = False Then
            MessageBox.Show("不可以删除所有【管理员】用户组的员工,必须至少有一个管理员！")
            Exit Sub
        End If

        ' The loop walks backwards, so RemoveAt does not shift rows that have not been visited
        ' yet. Each selected row is deleted from the table first and then removed from the grid.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected Then
                cnmain.RunSql("delete * from [员工信息] where [工号]='" & Replace(DGV.Rows(i).Cells("工号").Value.ToString, "'", "''") & "'")
                DGV.Rows.RemoveAt(i)
            End If
        Next
        CLass_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("删除操作完成！", MsgBoxStyle.Information)
    End Sub
    Private Sub Check_Curr_Gh_Exist()
        Dim OleDbDr As OleDbDataReader = Nothing

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            SqlStr = New System.Text.StringBuilder
            SqlStr.Append("select 工号,用户组,门店仓库权限 from [员工信息] ")
            ' Without wildcards this LIKE matches only the stored 工号 itself.
            SqlStr.Append(" where [工号] like '").Append(Replace(OC_Curr_Gh, "'", "''")).Append("'")
            cnmain.RunSql(SqlStr.ToString, OleDbDr)
            ' If the current login no longer exists, End terminates the whole application.
            ' Otherwise OC_Curr_Gh_Qx is recomputed from the user's group.
            If Not OleDbDr.HasRows Then
                MsgBox("当前登录的工号不存在，软件将被终止，请重新打开软件!")
                End
            Else
                OleDbDr.Read()
                OC_Curr_Gh_Qx = Get_QX_From_usergroupName(OC_DbFiledVal_Ret_StrVal(OleDbDr("用户组")), OC_Curr_Gh)
            End If

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(OleDbDr) Then OleDbDr.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub


    Private Sub btnusergroup_Click(sender As System.Object, e As System.EventArgs) Handles btnusergroup.Click
        Dim frmfind As New frmYgusergroup_Find
        frmfind.ShowDialog()

        ' The list is reloaded once the user-group dialog closes.
        Disp_yg_list()
    End Sub

    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frmdgvmenu As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' The settings dialog opens at the mouse position.
        frmdgvmenu.Left = MousePosition.X
        frmdgvmenu.Top = MousePosition.Y
        frmdgvmenu.ShowDialog()
        frmdgvmenu.Dispose()
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only right-clicks are handled, and they go to proc_dgv_mouse_right.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnset_Click(sender As System.Object, e As System.EventArgs) Handles btnset.Click
        Dim frm As New frmYgxx_set
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If

        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
