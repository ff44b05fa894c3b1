' Shows the distinct 名称 values of the 租借用户组 table in a grid and lets the user open, copy or delete
' a group. On load, the add, change, delete and copy buttons are hidden when the 租借设置 permission
' check fails, and then the grid is filled. Disp_UserGroup_list refills the grid after a find and
' after frmYgUserGroup returns OK. Deleting removes each selected name from the table and from the
' grid, then renumbers the rows.
Imports System.Data.OleDb

Public Class frmzj_usergroup_Find
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Dim SqlStr As New Text.StringBuilder
    Dim Dt As New DataTable

    '=================  系统本身事件  ====================
    Private Sub FrmYgxx_find_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The double-click handler tests Btnchg.Visible, so hiding the buttons here also blocks
        ' editing by double-click.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("租借设置", True, "") Then
            Me.Btnadd.Visible = False
            Me.Btnchg.Visible = False
            Me.Btndel.Visible = False
            Me.btncopyadd.Visible = False
        End If

        Disp_UserGroup_list()
    End Sub


    '=========== 显示列表========
    Public Sub Disp_UserGroup_list()
        Dim REader As OleDbDataReader = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A new builder is made on each call, so repeated refreshes don't append a second
            ' query to the last one.
            SqlStr = New Text.StringBuilder
            SqlStr.Append("select distinct 名称 from [租借用户组] order by 名称 ")

            CNmain.RunSql(SqlStr.ToString, REader)

            Dt = New DataTable

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = REader
            CLass_Dgv.T_Dgv = DGV

            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = ""
            CLass_Dgv.OC_Sqlrd_To_Dgv()
        Catch ex As Exception
            MsgBox("查询失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub in Catch, so the reader is closed on failure
            ' too.
            If Not IsNothing(REader) Then REader.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Disp_UserGroup_list()
    End Sub

    Private Sub Btnadd_Click(sender As Object, e As EventArgs) Handles Btnadd.Click

    End Sub

    Private Sub Btnchg_Click(sender As Object, e As EventArgs) Handles Btnchg.Click
        Chg_zjxx(False)
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.OC_Dgv_XH_rewrite()
    End Sub

    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        If Not Me.Btnchg.Visible Then Exit Sub
        Chg_zjxx(False)
    End Sub

    Private Sub btncopyadd_Click(sender As Object, e As EventArgs) Handles btncopyadd.Click
        Chg_zjxx(True)
    End Sub

    Private Sub Chg_zjxx(CopyAdd_FLag As Boolean)
        If (Me.DGV.CurrentRow Is Nothing) Then
            MsgBox("请先在表格中选取一个名称！")
            Exit Sub
        End If


        Dim zjstr As String = ""
        ' The group is identified only by its 名称 text, because the grid holds no other key.
        zjstr = DGV.CurrentRow.Cells("名称").Value.ToString

        Dim MyUserFrm As New frmYgUserGroup
        MyUserFrm.Load_UserGroup(zjstr, CopyAdd_FLag)
        ' The list is reloaded only when the dialog returns OK, but the dialog is disposed either
        ' way.
        If (MyUserFrm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            Disp_UserGroup_list()
        End If
        MyUserFrm.Dispose()
    End Sub

    Private Sub Btndel_Click(sender As Object, e As EventArgs) Handles Btndel.Click
        If MsgBox("您确认要删除吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' ToList takes a snapshot, so removing rows inside the loop doesn't disturb the
        ' enumeration.
        For Each tmpGridRow As DataGridViewRow In DGV.Rows.Cast(Of DataGridViewRow)().ToList()
            If tmpGridRow.Selected = True Then
                Dim n As String = tmpGridRow.Cells("名称").Value.ToString
                ' Quotes are doubled so a name containing ' stays inside the literal, and every
                ' table row with that name is deleted.
                CNmain.RunSql("delete * from 租借用户组 where 名称='" + n.Replace("'", "''") + "'")
                DGV.Rows.Remove(tmpGridRow)
            End If
        Next
        ' The row numbers are rewritten after the removals.
        CLass_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("删除操作完成！", MsgBoxStyle.Information)
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
