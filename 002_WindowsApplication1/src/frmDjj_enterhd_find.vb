' Lists the rows of the [登录商城活动] table whose 活动类型 equals the type string passed to the
' constructor, and lets the user search, print, add, view and delete them. Find_hy builds the
' SELECT and runs it through CNmain.RunSql. Its filter comes from one of two sources: the name box
' and the optional date ranges on this form, or a ready-made condition supplied by another form
' through Set_Window_Findsql. The reader is then handed to CLass_Dgv, which fills Dt and the grid.
' Adding, viewing and deleting are passed on to Class_djj with the same type string.
Option Compare Text
Imports System.Data.OleDb
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmDjj_enterhd_find
    ''' <summary>
    ''' The same instance is reconfigured on each query, and it is also used for header-click
    ''' handling and after deletions, so Find_hy should have run before those.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    ''' <summary>
    ''' Sumcol_Text and Sumcol_hjcols are handed unchanged to CLass_Dgv on every query.
    ''' </summary>
    Dim Sumcol_Text As Object = ""
    Dim Sumcol_hjcols() As String = {""}
    ''' <summary>
    ''' Records which filter source Find_hy last used: "sql" for the on-form fields or
    ''' "outform_in_sqlstr" for a caller-supplied condition.
    ''' </summary>
    Dim Cur_Find_Type As String = "sql"
    Dim hdtype As String = ""

    Public Sub New(ByVal _hdtype As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        InitializeComponent()
        SetIcon(Me)
        ' When the check returns False, Close is called from inside the constructor, and the lines
        ' below still run.
        If OC_Check_Ygqx("代金券_查看", True, "") = False Then Me.Close()
        hdtype = _hdtype
        Me.Text = hdtype & "登录商城活动"
        Me.LBmain.Text = Me.Text
    End Sub

    Private Sub frmhyxx_find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                If txthdmc.Visible = True Then txthdmc.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Entry point for other forms. The condition is wrapped as " and (...)", so it must be a bare
    ''' condition with no leading "and". With the flag True, the search panel is hidden and the grid
    ''' fills the form.
    ''' </summary>
    Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, ByVal Find_btn_Hide_Flag As Boolean)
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
        Dim fm As New frmprndgv(DGV, Me.Name + "." + DGV.Name, "登录商城活动", "")
        If fm Is Nothing OrElse fm.IsDisposed Then Exit Sub
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Cur_Find_Type = "sql"
        Find_hy(Cur_Find_Type)
    End Sub

    ''' <summary>
    ''' Find_Type chooses where the filter comes from and whether the progress prompt is shown.
    ''' Outform_in_Sqlstr is only read in the "outform_in_sqlstr" case.
    ''' </summary>
    Sub Find_hy(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")

        Dim myrd As OleDbDataReader = Nothing
        Dim Findstr As String = ""

        SqlStr = New System.Text.StringBuilder
        SqlStr.Append("select 活动名称,活动起始日期,活动终止日期,赠送方式,积分")
        SqlStr.Append(",券名称,券起始号码,金额,使用方式,仅限会员使用,最低消费金额,有效期方式,天数")
        SqlStr.Append(",固定期限起始日期,固定期限终止日期,消费门店名称,下张新领券号")
        SqlStr.Append(" from [登录商城活动] ")
        ' Single quotes in hdtype are doubled so the value stays inside its string literal.
        SqlStr.Append(" where  活动类型='" & Replace(hdtype, "'", "''") & "'")

        Select Case Find_Type.ToLower
            Case "sql"
                Findstr = ""
                ' Each on-form clause starts with " and". If only the name box holds "X", Findstr
                ' is " and [活动名称] like '%X%'".
                If txthdmc.Text <> "" Then Findstr += " and [活动名称] like '%" & txthdmc.Text & "%'"
                If chkzs_start.Checked Then Findstr += " and [活动起始日期] between ###" + DTPyxq_start1.Value.ToString(OC_format_DateTime) + "### and ###" + DTPyxq_start2.Value.ToString(OC_format_DateTime) + "###"
                If chkzs_end.Checked Then Findstr += " and [活动终止日期] between ###" + DTPyxq_end1.Value.ToString(OC_format_DateTime) + "### and ###" + DTPyxq_end2.Value.ToString(OC_format_DateTime) + "###"

                If Findstr.StartsWith(" and") Then Findstr = Findstr.Substring(4)

            Case "outform_in_sqlstr"
                Findstr = Outform_in_Sqlstr

        End Select

        ' With an empty filter, every row of this activity type is returned.
        If Findstr <> "" Then SqlStr.Append(" and (" & Findstr & ")")
        SqlStr.Append(" order by [活动名称] ")

        myrd = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Only button-driven searches show the progress prompt. The Finally block closes it
            ' under the same condition, so the two stay paired.
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    Application.DoEvents()
            End Select

            CNmain.RunSql(SqlStr.ToString, myrd)
            ' A fresh DataTable for each query keeps earlier results from mixing with the new
            ' ones.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = myrd
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_To_Dgv()
            If DGV.Rows.Count > 0 Then DGV.Focus()

        Catch ex As Exception
            MsgBox("查询失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            ' On failure the grid keeps its previous contents. Finally still closes the reader and
            ' restores the cursor.
            Exit Sub
        Finally
            If Not IsNothing(myrd) Then myrd.Close()
            Me.Cursor = Cursors.Default
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Close()
            End Select
        End Try

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim thismd As New Class_djj
        thismd.OPEN_window_Enterhd_Add(hdtype)
    End Sub

    Private Sub BtnSelect_Sp_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Look_Enterhd()
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If MsgBox("您确认要删除这些选中的活动吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim thisclass = New Class_djj
        Dim changed As Boolean = False

        Dim Str_Arr() As String = {}
        Dim Acount As Integer = -1
        ' The loop runs from the last row down because RemoveAt shifts the indexes of the rows
        ' after it.
        For I As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(I).Selected = True Then
                Acount += 1
                ' The array grows by one slot for each selected row. Names are collected
                ' bottom-up.
                ReDim Preserve Str_Arr(Acount)
                Str_Arr(Acount) = DGV.Rows(I).Cells("活动名称").Value.ToString
                DGV.Rows.RemoveAt(I)
                changed = True
            End If
        Next
        If changed = False Then
            MsgBox("您还没有选中活动，请点击表格进行选择")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        thisclass.Enterhd_Del(Str_Arr)
        ' Called on the same CLass_Dgv that filled the grid, after all rows have been removed.
        CLass_Dgv.OC_Dgv_XH_rewrite()
        Me.Cursor = Cursors.Default
        MsgBox("删除操作完成！", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' The same key is given to CLass_Dgv, the print form and the grid-settings menu, so all three
    ''' refer to this grid by one name.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fm As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        If fm Is Nothing OrElse fm.IsDisposed Then Exit Sub
        fm.Left = MousePosition.X
        fm.Top = MousePosition.Y
        fm.ShowDialog()
        fm.Dispose()
    End Sub

    Private Sub frmdjj_Enterhd_find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These default ranges only affect the query when the matching checkbox is ticked.
        DTPyxq_start1.Value = MyProg.Mdl_公共子程序.Get_ReportFind_Start_Date()
        DTPyxq_start2.Value = MyProg.Mdl_公共子程序.Get_ReportFind_End_Date()
        DTPyxq_end1.Value = MyProg.Mdl_公共子程序.Get_ReportFind_Start_Date()
        DTPyxq_end2.Value = MyProg.Mdl_公共子程序.Get_ReportFind_End_Date()
        txthdmc.Text = ""
    End Sub

    Private Sub frmhyxx_find_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If txthdmc.Visible = True Then txthdmc.Focus()
    End Sub

    Private Sub btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg.Click
        Look_Enterhd()
    End Sub

    ''' <summary>
    ''' Shared by the grid's double-click and btnchg. It uses the current row, not the selection,
    ''' and reads its 活动名称.
    ''' </summary>
    Private Sub Look_Enterhd()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中活动！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim thismd As New Class_djj
        thismd.OPEN_window_Enterhd_LOOK(hdtype, DGV.CurrentRow.Cells("活动名称").Value.ToString)

    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("代金券")
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only right-button releases are passed on to proc_dgv_mouse_right.
        If e.Button = Windows.Forms.MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub

End Class
