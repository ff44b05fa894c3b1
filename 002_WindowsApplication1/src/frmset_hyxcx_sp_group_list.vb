' Lists the distinct product group names stored in 微商城_商品分组, filtered by part of the group name
' and optionally by the barcode or product name of products in the group. find_sp rebuilds the
' query from the three text boxes and fills the grid through the shared CLass_Dgv helper, on load
' and on each search. Double-click or the look button opens the info form for one group, the add
' button opens it empty, and delete removes every selected group from the table and the grid.
Option Compare Text

Public Class frmset_hyxcx_sp_group_list

    Dim CLass_Dgv As New Class_SQLRD_DT_DGV

    Dim SP As New Class_SP
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Dim sql As String = ""


    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub

    Private Sub FrmYgxx_find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        find_sp()

    End Sub

    Sub find_sp()
        Dim cr As OleDb.OleDbDataReader = Nothing
        Try

            Me.Cursor = Cursors.WaitCursor

            ' Assigning rather than appending resets the shared sql field, so each search starts
            ' from a fresh query.
            sql = "select distinct 分组名称  from [微商城_商品分组] "

            If txtmc.Text <> "" Then
                ' Single quotes are doubled so the typed text stays inside the SQL literal.
                sql &= " where 分组名称 like '%" & Replace(txtmc.Text, "'", "''") & "%'"
            End If

            '根据条形码和商品名称
            If txttxm.Text <> "" Or txtspmc.Text <> "" Then
                ' At least one box is filled here, so exactly one of the three following branches
                ' adds the WHERE clause to this subquery.
                Dim sqltxm As String = "select bkid from bookinfo"
                If txttxm.Text <> "" And txtspmc.Text <> "" Then
                    sqltxm &= " where 条形码 like '%" & Replace(txttxm.Text, "'", "''") & "%' and 品名 like '%" & Replace(txtspmc.Text, "'", "''") & "%'"
                End If


                If txttxm.Text <> "" And txtspmc.Text = "" Then
                    sqltxm &= " where 条形码 like '%" & Replace(txttxm.Text, "'", "''") & "%' "
                End If

                If txttxm.Text = "" And txtspmc.Text <> "" Then
                    sqltxm &= " where  品名 like '%" & Replace(txtspmc.Text, "'", "''") & "%'"
                End If

                ' The connector depends on whether the name filter already opened a WHERE clause.
                ' For example, name "A" and barcode "69" give "where 分组名称 like '%A%' and bkid in
                ' (select bkid from bookinfo where 条形码 like '%69%')".
                If txtmc.Text <> "" Then
                    sql &= " and "
                Else
                    sql &= " where "
                End If

                sql &= " bkid in (" & sqltxm & ")"
            End If


            sql &= " order by  分组名称"

            CNmain.RunSql(sql.ToString, cr)

            ' A new table each time keeps earlier results out of this search.
            Dt = New DataTable

            DGV.DataSource = Nothing

            ' The helper's properties must all be set before OC_SQLreader_fill_DT reads from them.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = cr
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = New String() {}
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name

            CLass_Dgv.OC_SQLreader_fill_DT()

            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.Columns("分组名称").Width = 300
        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)

        Finally

            ' The reader stays Nothing if RunSql failed early, hence the check before closing.
            If Not IsNothing(cr) Then cr.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub Btnfk_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfk_find.Click

        find_sp()

    End Sub
    Private Sub Btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        ' An empty group name opens the info form for a new group.
        Dim FRM As New frmset_hyxcx_sp_group_info("")
        FRM.Show()
        Call FRM.Load_info("")
    End Sub

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Call Chg_sp()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick

        CLass_Dgv.OC_Dgv_XH_rewrite()

    End Sub
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick

        Call Chg_sp()

    End Sub
    Private Sub Chg_sp()
        '修改状态
        Dim i As Integer = -1
        ' With a single row, that row is used even if none is current.
        If DGV.Rows.Count = 1 Then
            i = 0
        Else
            If DGV.CurrentRow Is Nothing Then
                MsgBox("请先在表格中选取一个商品！")
                Exit Sub
            End If
            i = DGV.CurrentRow.Index
        End If

        Dim group_name As String = ""
        group_name = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("分组名称").Value)

        Dim FRM As New frmset_hyxcx_sp_group_info(group_name)
        FRM.Show()
        Call FRM.Load_info(group_name)

    End Sub

    Private Sub Btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndel.Click


        If MsgBox("您确认要删除这些选中的分组商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Walking backwards keeps the indices of rows not yet visited valid after RemoveAt;
        ' removing rows 3 and 1 from five rows never skips a row.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1

            If DGV.Rows(i).Selected = True Then
                ' Every record with this group name is deleted, since one group can hold many
                ' product rows.
                CNmain.RunSql("delete * from 微商城_商品分组 where 分组名称='" & Replace(OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("分组名称").Value), "'", "''") & "'")
                DGV.Rows.RemoveAt(i)
            End If
        Next

        ' Row numbers are renumbered after removals leave gaps.
        Call CLass_Dgv.OC_Dgv_XH_rewrite()

        MsgBox("删除操作完成！", MsgBoxStyle.Information)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click

        Me.Close()
    End Sub


    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-clicks go to the shared grid context handler with the cursor position.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
