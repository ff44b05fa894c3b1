''' <summary>
''' Shows up to 100 search keywords from the 微商城_关键字热搜 table, highest 次数 first, and lets the user
''' delete them. load_list runs the query through CNmain.RunSql and passes the reader, a new
''' DataTable and the grid to CLass_Dgv, which fills the table and then the grid. The list loads
''' when the form is shown and again on the find button. del removes the chosen rows from the grid
''' first, then sends their 关键字 text to searchkeywords_hot_del.
''' </summary>
Public Class frmset_hyxcx_searchkeywords_hot

    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable

    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    Private Sub frmset_hyxcx_hd_ggxx_list_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        load_list()
    End Sub
    Private Sub load_list()
        Dim SQLREADER As OleDb.OleDbDataReader
        Dim SQLSTR As String = ""

        Dim PARA() As String = {}

        Dim SQL As String

        SQL = "" : SQLSTR = "" : SQLREADER = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            SQLSTR = "select top 100 次数,关键字  from  微商城_关键字热搜   order by 次数 desc"


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SQLSTR.ToString, SQLREADER)

            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLREADER
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Add_NO = True


            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed only here, after the fill has read it, so it is released even
            ' when the query or the fill throws.
            If Not IsNothing(SQLREADER) Then
                SQLREADER.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub btnfk_Click(sender As Object, e As EventArgs) Handles btnfind.Click
        load_list()
    End Sub

    Private Sub Btnhd_del_Click(sender As Object, e As EventArgs) Handles Btndel.Click
        del()
    End Sub
    Private Function del() As Boolean
        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False
        End If

        Dim have_sel As Boolean = False
        Dim gjz() As String = Nothing
        Dim temp_NO As Integer = -1
        ' Walking from the last row down keeps RemoveAt(i) from shifting rows not yet visited:
        ' with 5 rows, removing row 3 leaves rows 0 to 2 where they were.
        For i = Me.DGV.Rows.Count - 1 To 0 Step -1
            If Me.DGV.Rows(i).Selected Then
                temp_NO = temp_NO + 1
                ' temp_NO starts at -1, so the first ReDim makes a one-element array; gjz stays
                ' Nothing if no row is taken.
                ReDim Preserve gjz(temp_NO)

                gjz(temp_NO) = Me.DGV.Rows(i).Cells("关键字").Value.ToString
                Me.DGV.Rows.RemoveAt(i)
                have_sel = True
            End If
        Next
        If have_sel = False Then
            ' When no row is highlighted, the row holding the current cell is deleted instead.
            If Not IsNothing(DGV.CurrentRow) Then
                temp_NO = temp_NO + 1
                ReDim Preserve gjz(temp_NO)

                gjz(temp_NO) = Me.DGV.CurrentRow.Cells("关键字").Value.ToString
                Me.DGV.Rows.Remove(Me.DGV.CurrentRow)
                have_sel = True
            End If
        End If
        If HY_wxxcx.mdl_wxxcx_hy_para.searchkeywords_hot_del(gjz) = True Then
            Return True
        Else
            ' Rows were already taken off the grid, so reloading shows what the database still
            ' holds.
            If have_sel Then
                load_list()
            Else
                MsgBox("您还没有选中，请点击表格选择")
            End If
            Return False
        End If

    End Function

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
