' Lists gift-voucher activities from the [赠券活动] table, always filtered by the activity type passed
' to the constructor, which also picks the window title. Find_hy builds the SQL and runs it
' through CNmain.RunSql. It then hands the reader, a fresh DataTable and the grid to CLass_Dgv,
' which fills the table and shows it. Set_Window_Findsql lets another form supply its own filter
' instead of the search panel. Add, view and delete go to Class_djj, keyed by the 活动名称 cell.
' Option Compare Text makes the string comparisons below, such as the _hdtype checks, ignore case.
Option Compare Text

Public Class frmdjj_zjhd_find
    ''' <summary>
    ''' Activity type from the constructor; every query filters on it, and hycz_hide reads it.
    ''' </summary>
    Dim _hdtype As String = ""

    '设置datagridview列自动调整反带title排序功能，列头排序功能类，及调用后生成的datatable功能类
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder 'SQL查询语句

    Dim Dt As DataTable = New DataTable

    Dim Sumcol_Text = ""
    Dim Sumcol_hjcols As String() = {""}

    ''' <summary>
    ''' Either "sql" (filter from the search panel) or "outform_in_sqlstr" (filter supplied by
    ''' Set_Window_Findsql); Find_hy uses it to choose the filter and whether to show the progress
    ''' prompt.
    ''' </summary>
    Dim Cur_Find_Type As String = "sql" '查询当前类型，如果是从客户资料单位查询而来，传入外部的sql语句


    Public Sub New(ByVal hdtype As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' Lets the form's KeyDown see F1 before the focused control does.
        Me.KeyPreview = True
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' If the viewing permission check fails, Close is called, but the rest of the constructor
        ' still runs.
        If Not OC_Check_Ygqx("代金券_查看", True, "") Then
            Me.Close()
        End If

        _hdtype = hdtype

        ' Any type other than "零售赠券" gets the recharge title. Get_Tab_Dgv_Name includes this
        ' title, so each type gets its own grid name.
        If _hdtype = "零售赠券" Then
            Me.Text = "零售交易自动赠券"
            Me.LBmain.Text = Me.Text
        Else
            Me.Text = "会员充值自动赠券"
            Me.LBmain.Text = Me.Text
        End If

    End Sub

    Private Sub frmhyxx_find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If txthdmc.Visible Then
                    txthdmc.Focus()
                End If
        End Select

    End Sub

    '重新设置本窗体查询的sql语句
    Public Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, _
                                  ByVal Find_btn_Hide_Flag As Boolean)

        ' With the flag set, the search controls are hidden and the grid fills the form, so the
        ' supplied filter is the only one used.
        If Find_btn_Hide_Flag = True Then
            Me.BtnFind.Visible = False
            Me.Pan_find.Visible = False
            Me.DGV.Left = 0
            Me.DGV.Dock = DockStyle.Fill
        End If

        Cur_Find_Type = "outform_in_sqlstr"
        Find_hy(Cur_Find_Type, Outform_in_Sqlstr)

        Me.DGV.Focus()

    End Sub


    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Frmprn As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "零售赠券活动", "")
        If Frmprn Is Nothing OrElse Frmprn.IsDisposed Then
            Exit Sub
        End If

        Frmprn.ShowDialog()
        Frmprn.Dispose()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Cur_Find_Type = "sql"
        Call Find_hy(Cur_Find_Type, "")

    End Sub


    ''' <summary>
    ''' Builds the SELECT, adds the filter chosen by Find_Type, runs it, and loads the grid through
    ''' CLass_Dgv. Each call replaces Dt and the grid contents.
    ''' </summary>
    Sub Find_hy(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim SqlWhere_str_all As String = ""

        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select 活动类型,活动名称,只有会员消费才会赠券,赠送的券只有会员本人可以使用,赠送起始日期,赠送终止日期")
        SqlStr.Append(",交易的金额至少,倍数,赠送数量,活动门店名称")
        SqlStr.Append(",券名称,券起始号码,金额,使用方式,仅限会员使用,最低消费金额,有效期方式,天数")
        SqlStr.Append(",固定期限起始日期,固定期限终止日期,折扣商品不能赠送,消费门店名称,下张新赠券号")
        SqlStr.Append(" from [赠券活动] ")
        ' The type condition is always present, so any filter appended after it must begin with a
        ' connector such as " and".
        SqlStr.Append(" where [活动类型] = '" & _hdtype & "'")

        Select Case Find_Type.ToLower
            Case "sql"
                SqlWhere_str_all = ""

                If Me.txthdmc.Text <> "" Then
                    ' Single quotes are doubled for the LIKE pattern, e.g. text A'B gives " and
                    ' [活动名称] like '%A''B%'".
                    SqlWhere_str_all &= " and [活动名称] like '%" & Me.txthdmc.Text.Replace("'", "''") & "%'"
                End If

                If Me.chkzs_start.Checked = True Then
                    ' Only applied when the checkbox is ticked. Both bounds are formatted with
                    ' OC_format_DateTime and wrapped in "###" markers.
                    SqlWhere_str_all &= " and [赠送起始日期] between ###" & _
                                       DTPyxq_start1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                                       DTPyxq_start2.Value.ToString(OC_format_DateTime) & "###"
                End If
                If Me.chkzs_end.Checked = True Then
                    SqlWhere_str_all &= " and [赠送终止日期] between ###" & _
                                       DTPyxq_end1.Value.ToString(OC_format_DateTime) & "### and ###" & _
                                       DTPyxq_end2.Value.ToString(OC_format_DateTime) & "###"
                End If

            Case "outform_in_sqlstr"
                ' The supplied string replaces the panel filter entirely and is appended as given.
                SqlWhere_str_all = Outform_in_Sqlstr
        End Select

        If SqlWhere_str_all <> "" Then
            SqlStr.Append(SqlWhere_str_all)
        End If

        SqlStr.Append(" order by [活动名称] ")

        Dim SqlReader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The progress prompt is only shown for the panel search. The Finally block closes it
            ' under the same condition, so the two stay paired.
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    System.Windows.Forms.Application.DoEvents()
            End Select

            CNmain.RunSql(SqlStr.ToString, SqlReader)

            ' A new DataTable is assigned before each load, so earlier results are not kept.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SqlReader
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()

            ' Runs after the grid is rebuilt, because rebuilding brings the hidden column back.
            Call hycz_hide()

            If Me.DGV.Rows.Count > 0 Then
                Me.DGV.Focus()
            End If

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Exit Sub still runs the Finally block, so the reader, cursor and prompt are still
            ' cleaned up after an error.
            Exit Sub

        Finally
            If Not IsNothing(SqlReader) Then
                SqlReader.Close()
            End If
            Me.Cursor = Cursors.Default

            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Close()
            End Select

        End Try

    End Sub

    Private Sub hycz_hide()
        ' The 只有会员消费才会赠券 column is hidden only for the "会员充值赠券" type.
        If _hdtype = "会员充值赠券" Then
            Me.DGV.Columns("只有会员消费才会赠券").Visible = False
        End If

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim Cls_djj As New Class_djj
        Call Cls_djj.OPEN_window_zjhd_Add(_hdtype)

    End Sub

    Private Sub BtnSelect_Sp_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Call Look_zjhd()
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If MsgBox("您确认要删除这些选中的活动吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Cls_djj As New Class_djj
        Dim mark As Boolean = False
        Dim zjhd_str_ok As String() = {}
        Dim i_p As Integer = -1

        Dim i As Integer
        ' Walks backwards so RemoveAt does not shift rows not yet visited. The names are therefore
        ' collected in reverse row order.
        For i = Me.DGV.Rows.Count - 1 To 0 Step -1
            If Me.DGV.Rows(i).Selected = True Then
                i_p += 1
                ReDim Preserve zjhd_str_ok(i_p)
                zjhd_str_ok(i_p) = DGV.Rows(i).Cells("活动名称").Value.ToString

                ' Rows leave the grid before Zjhd_Del is called, and the grid is not reloaded
                ' afterwards.
                Me.DGV.Rows.RemoveAt(i)
                mark = True
            End If

        Next

        ' mark stays False when no row was selected, so nothing is removed or deleted.
        If mark = False Then
            MsgBox("您还没有选中活动，请点击表格进行选择")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Call Cls_djj.Zjhd_Del(zjhd_str_ok)

        '重新调整序号
        CLass_Dgv.OC_Dgv_XH_rewrite()


        Me.Cursor = Cursors.Default
        MsgBox("删除操作完成！", MsgBoxStyle.Information)

    End Sub


    Private Function Get_Tab_Dgv_Name() As String
        ' Used as the table name for CLass_Dgv and frmDgvMenu. It includes the window title, so
        ' the retail and recharge forms get different names.
        Return Me.Name & "." & Me.DGV.Name & "." & Text
    End Function

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim Frmr As New frmDgvMenu(Me, Me.DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        If Frmr Is Nothing OrElse Frmr.IsDisposed Then
            Exit Sub
        End If

        Frmr.Left = MousePosition.X
        Frmr.Top = MousePosition.Y

        Frmr.ShowDialog()
        Frmr.Dispose()

        ' Re-applies the column hiding for the recharge type after the grid settings dialog
        ' closes.
        Call hycz_hide()

    End Sub

    Private Sub frmhyxx_find_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If txthdmc.Visible = True Then
            txthdmc.Focus()
        End If
    End Sub

    Private Sub btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg.Click
        Look_zjhd()
    End Sub

    Private Sub Look_zjhd()

        ' Double-click and the change button both land here. With no current row, nothing is
        ' opened.
        If Me.DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中活动！", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim Cls_djj As New Class_djj
        Call Cls_djj.OPEN_window_zjhd_LOOK(Me.DGV.CurrentRow.Cells("活动名称").Value.ToString, _hdtype)
    End Sub


    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("代金券")
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            '右键菜单，要传入dgv参数
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub


End Class
