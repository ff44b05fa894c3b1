' A search form lists rows of the [领券活动] table in a grid and lets the user view, add, delete,
' print or pick an activity. Every query runs through Find_hy, which builds the SQL text, runs it
' with CNmain.RunSql and passes the reader, an empty DataTable and DGV to the shared CLass_Dgv
' helper. That helper fills the table and binds the grid. The same helper also handles later
' header sorting and row renumbering. Another form can drive the query with its own WHERE text
' through Set_Window_Findsql, then read the ret_select_* fields after btnselect_simp closes the
' form with DialogResult.OK.
Option Compare Text

Public Class frmdjj_ljhd_find

    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Dim Sumcol_Text = ""
    Dim Sumcol_hjcols() As String = {""}

    Dim Cur_Find_Type As String = "sql"
    Public ret_select_ljhdmc As String = ""
    Public ret_select_jmc As String = ""
    Public ret_select_je As Decimal = 0
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' When the 代金券_查看 permission check returns False, Close is called from the constructor,
        ' before the form is ever shown.
        If OC_Check_Ygqx("代金券_查看", True, "") = False Then Me.Close()

    End Sub
    ''' <summary>
    ''' F1 moves focus to the activity-name box, but only when that box is visible; other keys do
    ''' nothing.
    ''' </summary>
    Private Sub frmhyxx_find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                If Me.txthdmc.Visible Then Me.txthdmc.Focus()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' This switches to external-filter mode. The passed text goes after " where " exactly as
    ''' given, with no leading "and" removed, and an empty string returns the whole table. A True
    ''' flag hides the filter panel and Find button and lets the grid fill the form.
    ''' </summary>
    Public Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, ByVal Find_btn_Hide_Flag As Boolean)
        If Find_btn_Hide_Flag Then
            Me.BtnFind.Visible = False
            Me.Pan_find.Visible = False
            Me.DGV.Left = 0
            Me.DGV.Dock = Windows.Forms.DockStyle.Fill
        End If
        Cur_Find_Type = "outform_in_sqlstr"
        Call Find_hy(Cur_Find_Type, Outform_in_Sqlstr)
        Me.DGV.Focus()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frm As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "零售领券活动", "")

        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Cur_Find_Type = "sql"
        Call Find_hy(Cur_Find_Type)
    End Sub

    ''' <summary>
    ''' Find_Type is lower-cased before matching, so "SQL" and "sql" behave the same. Any value
    ''' other than the two handled cases leaves wherestr empty and lists every row.
    ''' </summary>
    Sub Find_hy(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim varr_reader As OleDb.OleDbDataReader = Nothing
        Dim wherestr As String = ""

        SqlStr = New System.Text.StringBuilder

        SqlStr.Append("select 活动名称,领券起始日期,领券终止日期")
        SqlStr.Append(",券名称,券起始号码,金额,使用方式,仅限会员使用,最低消费金额,有效期方式,天数")
        SqlStr.Append(",固定期限起始日期,固定期限终止日期,消费门店名称,下张新领券号")
        SqlStr.Append(" from [领券活动] ")
        Select Case Find_Type.ToLower
            Case "sql"
                wherestr = ""
                If Me.txthdmc.Text <> "" Then
                    ' Single quotes are doubled so a name containing an apostrophe stays inside
                    ' the literal. The surrounding % signs make this a substring match.
                    wherestr += " and [活动名称] like '%" & Replace(Me.txthdmc.Text, "'", "''") & "%'"
                End If
                If Me.chkzs_start.Checked Then
                    wherestr += " and [领券起始日期] between ###" & Me.DTPyxq_start1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPyxq_start2.Value.ToString(OC_format_DateTime) & "###"
                End If
                If Me.chkzs_end.Checked Then
                    wherestr += " and [领券终止日期] between ###" & Me.DTPyxq_end1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPyxq_end2.Value.ToString(OC_format_DateTime) & "###"
                End If
                ' Each condition is built with a leading " and". Dropping the first four
                ' characters turns " and [活动名称] like '%a%' and [领券起始日期] ..." into " [活动名称] like
                ' '%a%' and [领券起始日期] ...".
                If wherestr.StartsWith(" and") Then wherestr = wherestr.Substring(4)
            Case "outform_in_sqlstr"
                wherestr = Outform_in_Sqlstr
        End Select

        If wherestr <> "" Then
            SqlStr.Append(" where " & wherestr)
        End If
        SqlStr.Append(" order by [活动名称] ")

        '据理结束时,应该把Datareader close,不再占用server connect;但关闭datareader同时关闭了相应的conn
        varr_reader = Nothing

        Me.Cursor = Cursors.WaitCursor
        Try
            ' The wait prompt is skipped in external-filter mode. The Finally block closes it only
            ' in the same modes where it was opened.
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    Application.DoEvents()
            End Select

            CNmain.RunSql(SqlStr.ToString, varr_reader)
            ' A fresh DataTable on each search keeps earlier results out of the new grid contents.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = varr_reader
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            ' The same form-name.grid-name key is used by the print dialog and frmDgvMenu, so
            ' layout settings stay tied to this grid.
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()
            If Me.DGV.Rows.Count > 0 Then
                Me.DGV.Focus()
            End If

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Closing the reader in Finally releases it whether filling succeeded or threw.
            If IsNothing(varr_reader) = False Then varr_reader.Close()

            Me.Cursor = Cursors.Default
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Close()
            End Select

        End Try

    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick

        ' Sorting is delegated to CLass_Dgv, which holds the table filled by the last search.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)

    End Sub

    Private Sub Btnclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim class_Hy As New Class_djj
        class_Hy.OPEN_window_Ljhd_Add()
    End Sub

    Private Sub BtnSelect_Sp_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Call Look_ljhd()

    End Sub

    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If MsgBox("您确认要删除这些选中的活动吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim ClassHy As New Class_djj
        Dim flag_sel As Boolean = False
        Dim ls_ljhdmc() As String = {}
        Dim il_xstr As Integer = -1

        ' The loop walks backwards so that RemoveAt does not shift rows still to be visited. For
        ' example, with rows 1 and 3 of 5 selected, row 3 goes first and row 1 is still at index 1
        ' afterwards. The collected names are therefore in bottom-to-top order.
        For i As Integer = Me.DGV.Rows.Count - 1 To 0 Step -1
            If Me.DGV.Rows(i).Selected Then
                il_xstr += 1
                ' The array grows by one slot per selected row. il_xstr always holds the last
                ' filled index.
                ReDim Preserve ls_ljhdmc(il_xstr)
                ls_ljhdmc(il_xstr) = Me.DGV.Rows(i).Cells("活动名称").Value.ToString

                Me.DGV.Rows.RemoveAt(i)
                flag_sel = True
            End If

        Next
        ' When nothing is selected, no rows were removed and no delete call is made.
        If flag_sel = False Then

            MsgBox("您还没有选中活动，请点击表格进行选择")
            Exit Sub

        Else
            Me.Cursor = Cursors.WaitCursor
            ' Rows have already left the grid by this point, so only the database delete and the
            ' renumbering follow.
            Call ClassHy.Ljhd_Del(ls_ljhdmc)

            CLass_Dgv.OC_Dgv_XH_rewrite()
            Me.Cursor = Cursors.Default

            MsgBox("删除操作完成！", MsgBoxStyle.Information)

        End If

    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & Me.DGV.Name
    End Function
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, Me.DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        ' The menu opens at the mouse cursor position.
        frm.Left = Control.MousePosition.X
        frm.Top = Control.MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub frmdjj_ljhd_find_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both date-range filters start with the same default report period.
        Me.DTPyxq_start1.Value = Get_ReportFind_Start_Date()
        Me.DTPyxq_start2.Value = Get_ReportFind_End_Date()
        Me.DTPyxq_end1.Value = Get_ReportFind_Start_Date()
        Me.DTPyxq_end2.Value = Get_ReportFind_End_Date()

        Me.txthdmc.Text = ""
    End Sub

    Private Sub frmhyxx_find_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.txthdmc.Visible Then Me.txthdmc.Focus()
    End Sub

    Private Sub btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg.Click
        Call Look_ljhd()
    End Sub

    Private Sub Look_ljhd()
        ' This works on the grid's current row, not on the selection set that BtnDel uses.
        If Me.DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中活动！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim class_ljhd As New Class_djj
        class_ljhd.OPEN_window_Ljhd_LOOK(Me.DGV.CurrentRow.Cells("活动名称").Value.ToString)

    End Sub


    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call Show_Help("代金券")
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnselect_simp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect_simp.Click
        ' The return fields are cleared first, so a caller sees empty strings and 0 when no row is
        ' current. In that case the form stays open without an OK result.
        ret_select_ljhdmc = ""
        ret_select_jmc = ""
        ret_select_je = 0
        If IsNothing(DGV.CurrentRow) Then
            Exit Sub
        End If
        ret_select_ljhdmc = DGV.CurrentRow.Cells("活动名称").Value.ToString
        ret_select_jmc = DGV.CurrentRow.Cells("券名称").Value.ToString
        ' The amount is read from the cell's text and converted by OC_DbFiledVal_Ret_DecimalVal.
        ret_select_je = OC_DbFiledVal_Ret_DecimalVal(DGV.CurrentRow.Cells("金额").Value.ToString)

        ' Setting DialogResult to OK tells a caller using ShowDialog that the ret_select_* fields
        ' hold a chosen row.
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Exit Sub
    End Sub
End Class
