' Lists the distinct user group names from the [员工新用户组] table in a grid and lets the user add,
' change, copy-add or delete groups. Each edit opens a frmYgUserGroup dialog, and the list is
' reloaded only when that dialog returns OK. Deletion refuses the 管理员 group and any group still
' assigned to an employee. Option Compare Text makes the string comparisons below, such as MC =
' "管理员", case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports System.Text
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg

Public Class frmYgusergroup_Find

    ''' <summary>
    ''' One helper instance is shared: Disp_UserGroup_list fills it, and the header-click and delete
    ''' handlers later call its rewrite on the same grid.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New System.Data.DataTable

    Private Sub FrmYgxx_find_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the permission check fails, the edit buttons are hidden; DGV_DoubleClick tests
        ' Btnchg.Visible, so double-click editing is blocked as well, while btncopyadd stays
        ' visible.
        If Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") = False Then
            Btnadd.Visible = False
            Btnchg.Visible = False
            Btndel.Visible = False
        End If

        Disp_UserGroup_list()
    End Sub

    ''' <summary>
    ''' 显示用户组列表
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Disp_UserGroup_list()
        Dim Sqlreader As OleDb.OleDbDataReader = Nothing

        Try
            Cursor = Cursors.WaitCursor

            ' A new builder on each call keeps earlier query text from piling up on a refresh.
            SqlStr = New StringBuilder
            SqlStr.Append("select distinct 名称 from [员工新用户组] order by 名称")

            CNmain.RunSql(SqlStr.ToString, Sqlreader)

            Dt = New System.Data.DataTable

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Sqlreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = New String() {}
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = ""
            CLass_Dgv.OC_Sqlrd_To_Dgv()

        Catch ex As Exception
            MsgBox("查询失败！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' Finally also runs after the Exit Sub in Catch, so the reader is closed on both
            ' paths.
            If IsNothing(Sqlreader) = False Then Sqlreader.Close()
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Disp_UserGroup_list()
    End Sub

    Private Sub Btnadd_Click(sender As Object, e As EventArgs) Handles Btnadd.Click
        Dim frmYgUserGroup As New frmYgUserGroup

        frmYgUserGroup.Load_UserGroup("", True)
        If frmYgUserGroup.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Disp_UserGroup_list()
        End If
        frmYgUserGroup.Dispose()
    End Sub
    Private Sub Btnchg_Click(sender As Object, e As EventArgs) Handles Btnchg.Click
        Chg_ygxx(False)
    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting by a header reorders the rows, so the helper's rewrite is run again after each
        ' header click.
        CLass_Dgv.OC_Dgv_XH_rewrite()
    End Sub

    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        If Btnchg.Visible = False Then Exit Sub
        Chg_ygxx(False)
    End Sub

    Private Sub btncopyadd_Click(sender As Object, e As EventArgs) Handles btncopyadd.Click
        Chg_ygxx(True)
    End Sub

    Private Sub Chg_ygxx(CopyAdd_FLag As Boolean)
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选取一个名称！")
            Exit Sub
        End If
        Dim MC As String = ""

        ' The group name comes from the 名称 column of the current row.
        MC = DGV.CurrentRow.Cells("名称").Value.ToString

        Dim frmYgUserGroup As New frmYgUserGroup
        frmYgUserGroup.Load_UserGroup(MC, CopyAdd_FLag)
        ' Only a plain edit of 管理员 locks the name box; a copy-add leaves it editable so the new
        ' group can take another name.
        If MC = "管理员" And CopyAdd_FLag = False Then
            frmYgUserGroup.txtname.Enabled = False
        End If
        If frmYgUserGroup.ShowDialog = Windows.Forms.DialogResult.OK Then
            Disp_UserGroup_list()
        End If
        frmYgUserGroup.Dispose()

    End Sub

    Private Sub Btndel_Click(sender As Object, e As EventArgs) Handles Btndel.Click

        If MsgBox("您确认要删除吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim Strsql, MC As String
        ' The rows are copied into a list first, because DGV.Rows.Remove inside the loop would
        ' otherwise change the collection being enumerated.
        For Each Dr As DataGridViewRow In New List(Of DataGridViewRow)(DGV.Rows.Cast(Of DataGridViewRow)())
            If Dr.Selected = True Then
                MC = Dr.Cells("名称").Value.ToString

                ' Exit Sub ends the whole loop; groups deleted earlier in it stay deleted, and the
                ' final rewrite and message are skipped.
                If MC = "管理员" Then
                    MessageBox.Show("管理员不可以删除！")
                    Exit Sub
                End If

                If Check_Yg_User_Flag(MC) = True Then
                    MessageBox.Show("用户组: 【" & MC & "】 里面已有员工归属，请先在员工信息窗口将归属于这个用户组的员工移除！")
                    Exit Sub
                End If


                ' Single quotes in the name are doubled so it stays one SQL string literal.
                Strsql = "delete * from 员工新用户组 where 名称='" & Replace(MC, "'", "''") & "'"
                CNmain.RunSql(Strsql)

                DGV.Rows.Remove(Dr)
            End If
        Next

        CLass_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("删除操作完成！", MsgBoxStyle.Information)

    End Sub

    Private Function Check_Yg_User_Flag(MC As String) As Boolean
        Dim Sqlreader As OleDb.OleDbDataReader = Nothing
        Try
            CNmain.RunSql("select * from 员工信息 where 用户组='" & Replace(MC, "'", "''") & "'", Sqlreader)

            ' HasRows is True as soon as any employee row has this group.
            Return Sqlreader.HasRows
        Catch ex As Exception
            MessageBox.Show("检测员工使用【用户组】失败！" & vbNewLine & ex.Message)
            ' On a failed check it returns True, so the caller refuses to delete the group.
            Return True
        Finally
            If IsNothing(Sqlreader) = False Then Sqlreader.Close()
        End Try
    End Function


    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub
End Class
