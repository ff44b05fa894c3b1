''' <summary>
''' Lists the distinct groups of temporarily saved documents in 临时单据, one per 生成日期, 业务类型 and 仓库,
''' lets the user open one, print the grid or delete selected or all groups. Find_sp runs the query
''' and hands the reader, a fresh DataTable and DGV to CLass_Dgv to fill and show; Load, Activated
''' and the find button all call it. Find_err is set by Find_sp and read by Activated. Deletions
''' change the database first, then the grid, then renumber its rows.
''' </summary>
Public Class frmabort
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub


    ''' <summary>
    ''' Load and Activated both run when the window is first shown, so the query runs twice then and
    ''' again on every reactivation unless the last query failed.
    ''' </summary>
    Private Sub frmabort_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '为什么要设置活动事件中?原因和导航中一样,为第一次看时可以看到内容,否则只看到标题
        If Not Find_err Then Call Find_sp()
    End Sub
    ''' <summary>
    ''' Reset at the start of each Find_sp and set only when it throws; while True, Activated stops
    ''' re-querying, so a failing query does not raise its error box on every reactivation, while
    ''' Load and the find button still retry.
    ''' </summary>
    Dim Find_err As Boolean

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Find_sp() '第一次读取到变量
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print form gets the grid itself, a key built from the form and grid names, and a
        ' title.
        Dim Pfrm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "非正常退出的单据", "")
        ' The dialog is shown and then disposed only when the constructor left a live form.
        If Pfrm Is Nothing OrElse Pfrm.IsDisposed Then
        Else
            Pfrm.ShowDialog()
            Pfrm.Dispose()
        End If
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind.Click
        Call Find_sp() '查询
    End Sub
    Private Sub Find_sp()
        Dim SumColName As String = ""
        Dim hjcols() As String = {}
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Find_err = False
            ' Distinct groups are listed, so each grid row can stand for several stored records
            ' sharing the same date, business type and warehouse.
            SqlStr = "select distinct 生成日期,业务类型,仓库  from  临时单据   order by 生成日期"
            CNsys.RunSql(SqlStr, SQLreader)

            ' A new table on each run keeps earlier results from mixing in; the CLass_Dgv
            ' properties must all be set before the fill and display calls that follow.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = SumColName
            CLass_Dgv.T_Sumcol_hjcols = hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            Find_err = True
            MsgBox("查找临时单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' SQLreader is still Nothing if RunSql threw before opening it, hence the check.
            If Not IsNothing(SQLreader) Then
                SQLreader.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close() '关闭
    End Sub

    Private Sub Btnread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnread.Click
        Call Look_dj()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Call Look_dj()
    End Sub

    Private Sub Look_dj()
        Dim ywlx As String = ""
        Dim rq As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
        Else
            ' Only date and business type are passed to open the saved document; the warehouse
            ' column is not used here.
            ywlx = DGV.CurrentRow.Cells("业务类型").Value.ToString '业务类型
            rq = DGV.CurrentRow.Cells("生成日期").Value.ToString
            Mdl_单据打开_删除.Look_TempSave_DJ(rq, ywlx)
        End If
    End Sub

    Private Sub Btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndel.Click
        Call Del_tempfile(False)
    End Sub

    Private Sub Del_tempfile(ByVal ALL_FLag As Boolean)
        Dim IsDel_flag As Boolean
        Dim I As Integer
        If ALL_FLag Then
            If MsgBox("您确认要删除所有临时生成的记录吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("您确认要删除这些选中的记录吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        IsDel_flag = False
        If ALL_FLag Then
            ' Deleting everything reloads the grid through Find_sp instead of removing rows one by
            ' one.
            CNsys.RunSql("delete * from 临时单据 ")
            IsDel_flag = True
            Find_sp() '再重新读取
        Else
            ' Runs from the last row down because RemoveAt shifts later rows up; with rows 0 to 3
            ' and rows 1 and 2 selected, removing 2 and then 1 keeps every index valid, whereas
            ' going upward would skip the row after each removal.
            For I = DGV.Rows.Count - 1 To 0 Step -1
                If DGV.Rows(I).Selected Or ALL_FLag Then
                    ' Rows are matched on 生成日期, 业务类型 and 仓库, so only the records behind
                    ' the selected row are removed. Single quotes are doubled to keep the SQL
                    ' literal intact.
                    CNsys.RunSql("delete * from 临时单据 where 生成日期='" & Replace(DGV.Rows(I).Cells("生成日期").Value & "", "'", "''") & "' and 业务类型='" & Replace(DGV.Rows(I).Cells("业务类型").Value & "", "'", "''") & "' and 仓库='" & Replace(DGV.Rows(I).Cells("仓库").Value & "", "'", "''") & "'")
                    DGV.Rows.RemoveAt(I) '移除行
                    IsDel_flag = True '有没删除的行
                End If
            Next
            ' When no whole row is selected, for example after clicking a single cell, the row
            ' holding the current cell is deleted instead.
            If Not IsDel_flag Then
                If DGV.CurrentRow IsNot Nothing Then
                    CNsys.RunSql("delete * from 临时单据 where 生成日期='" & Replace(DGV.CurrentRow.Cells("生成日期").Value & "", "'", "''") & "' and 业务类型='" & Replace(DGV.CurrentRow.Cells("业务类型").Value & "", "'", "''") & "' and 仓库='" & Replace(DGV.CurrentRow.Cells("仓库").Value & "", "'", "''") & "'")
                    DGV.Rows.Remove(DGV.CurrentRow) '移除行
                    IsDel_flag = True '有没删除的行
                End If
            End If
        End If
        ' Renumbers the rows after any deletion, including the delete-all path.
        If IsDel_flag Then
            Call CLass_Dgv.OC_Dgv_XH_rewrite() '重写序号
        Else
            ' Delete-all never reaches this message, since it always sets IsDel_flag.
            If Not ALL_FLag Then
                MsgBox("您还没有选中记录，请点击表格选择")
            End If
        End If
    End Sub


    Private Sub Btnalldel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnalldel.Click
        Call Del_tempfile(True)
    End Sub
End Class
