' Searches the voucher table (代金券) and shows the results in a grid form that works as a manager, a
' single picker or a multi picker. Find_hy builds the select, either from the filter controls or
' from a WHERE body passed to Set_Window_Findsql. It runs the query through CNmain and hands the
' reader to CLass_Dgv, which fills Dt, adds a total row and binds DGV. Set_Window_Work_State sets
' which buttons are visible, and the double-click and Enter handlers read that to either return
' codes in Select_Jhm_2 with DialogResult OK or open the voucher. Option Compare Text makes the
' string comparisons below case-insensitive.
Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal
Public Class frmdjj_find
    ''' <summary>
    ''' One instance is shared by Find_hy and the later handlers, so header sorting and renumbering
    ''' after a delete work on the table the last search loaded.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
    ''' <summary>
    ''' The result the caller reads after DialogResult OK: Ret_jhm stores one code, and
    ''' BtnSelect_Jhm_2_Click stores one code per selected row.
    ''' </summary>
    Public Select_Jhm_2() As String
    ''' <summary>
    ''' Sumcol_Text and Sumcol_hjcols are passed to CLass_Dgv before OC_DT_Add_SumRow; the array
    ''' names the columns to total, here only 金额.
    ''' </summary>
    Dim Sumcol_Text = "名称"
    Dim Sumcol_hjcols() As String = New String() {"金额"}
    ''' <summary>
    ''' BtnFind_Click and Set_Window_Findsql set this just before each call to Find_hy.
    ''' </summary>
    Dim Cur_Find_Type As String = "sql" '当前的查询方式，sql传统sql、outform_in_sqlstr外部传入sqlstr。为了保存Shwon时用函数查询的情况，这时用函数查询前要在本变量写入外部传入

    Public Sub New()
        MyBase.New()
        '调用窗体设计器所必需的。
        InitializeComponent()
        ' Lets frmhyxx_find_KeyDown see F1 even while a child control has the focus.
        Me.KeyPreview = True
        '添加所有的初始化代码放在InitializeComponent()调用后面。

        SetIcon(Me)
        '员工权限检查
        If OC_Check_Ygqx("代金券_查看", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    Private Sub frmhyxx_find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F1
                ' The focus jump only happens while the code box is visible.
                If txtjhm.Visible Then
                    txtjhm.Focus()
                End If

        End Select
    End Sub

    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each filter combo starts with 所有 (all) as the first item and the default; Find_hy adds
        ' no condition while a combo shows it.
        cmbsyfs.Items.Clear()
        cmbsyfs.Items.Add("所有")
        cmbsyfs.Items.Add("单次不找零")
        cmbsyfs.Items.Add("累计扣款")
        cmbsyfs.Text = "所有"

        cmbzt.Items.Clear()
        cmbzt.Items.Add("所有")
        cmbzt.Items.Add("正常")
        cmbzt.Items.Add("停用")
        cmbzt.Items.Add("已使用")
        cmbzt.Text = "所有"

        cmbonlyhy.Items.Clear()
        cmbonlyhy.Items.Add("所有")
        cmbonlyhy.Items.Add("仅限会员")
        cmbonlyhy.Items.Add("无需会员")
        cmbonlyhy.Text = "所有"
    End Sub
    ''' <summary>
    ''' 单选 is single pick, 多选 is multi pick, and any other text gives management mode. The
    ''' visibility of BtnSelect_jhm_1 and BtnSelect_jhm_2 set here is what the double-click and
    ''' Enter handlers later test. The function always returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        '作用：设置窗体的工作状态，比如可以设置窗体查询窗口，可以设置选择窗口，可以设置完全的管理窗口
        Select Case _Work_State_str
            Case "单选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
                DGV.MultiSelect = False
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                BtnSelect_jhm_1.Visible = True
                BtnSelect_jhm_2.Visible = False
            Case "多选"
                BtnAdd.Visible = False
                BtnDel.Visible = False
                DGV.MultiSelect = True
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                BtnSelect_jhm_1.Visible = False
                BtnSelect_jhm_2.Visible = True
            ' Management mode leaves MultiSelect and SelectionMode as they were before.
            Case Else '("管理")
                BtnAdd.Visible = True
                BtnDel.Visible = True
                BtnSelect_jhm_1.Visible = False
                BtnSelect_jhm_2.Visible = False
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Outform_in_Sqlstr is a WHERE body without the keyword. For example, 状态 ='正常' becomes "from
    ''' [代金券]  where 状态 ='正常' order by [券号码]". An empty string lists every voucher.
    ''' </summary>
    Public Sub Set_Window_Findsql(ByVal Outform_in_Sqlstr As String, ByVal Find_btn_Hide_Flag As Boolean)
        '作用：设置窗口的查询方式用外部传入的sql语句进行查询.并且要设置隐藏该窗口的查询工具条，只显示表格
        If Find_btn_Hide_Flag = True Then
            BtnFind.Visible = False
            Pan_find.Visible = False

            ' With the filter panel hidden, the grid fills the whole form.
            DGV.Left = 0
            DGV.Dock = DockStyle.Fill
        End If
        Cur_Find_Type = "outform_in_sqlstr"
        Find_hy(Cur_Find_Type, Outform_in_Sqlstr)
        DGV.Focus()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        ' The print form gets the same form.grid key that Get_Tab_Dgv_Name builds.
        Dim F_PrnDgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "代金券", "")

        If F_PrnDgv Is Nothing OrElse F_PrnDgv.IsDisposed Then
            Exit Sub
        End If

        F_PrnDgv.ShowDialog()
        F_PrnDgv.Dispose()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Cur_Find_Type = "sql"
        Find_hy(Cur_Find_Type)
    End Sub

    ''' <summary>
    ''' Builds the select, runs it and loads the grid. In "sql" mode the WHERE comes from the filter
    ''' controls. In "outform_in_sqlstr" mode it is the passed text. Any other mode gets no WHERE
    ''' and lists all rows.
    ''' </summary>
    Public Sub Find_hy(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        '传入参数：Find_Type查询方式有sql、outform_in_sqlstr

        '定义需要变量
        Dim sqlReader As OleDb.OleDbDataReader = Nothing
        Dim DTReader As System.Data.IDataReader

        Dim FormSqlWhere As String = ""

        '初始化sqlstr
        SqlStr = New StringBuilder
        SqlStr.Append("select [名称],[券号码],金额,使用方式,状态,起始日期 as 有效期起始 ,终止日期 as 有效期结束,最低消费金额,仅限会员使用,会员卡号,消费门店名称")
        SqlStr.Append(",最近使用日期,单据编号,添加日期,添加工号,券生成方式,生成券单号 ")
        SqlStr.Append(" from [代金券] ")

        '针对每一种查询方式分别组织语句
        Select Case Find_Type.ToLower
            Case "sql"
                '''窗体内录入
                FormSqlWhere = ""
                ' Each active filter adds " and ..."; in the free-text boxes single quotes are
                ' doubled before they go inside the quoted pattern.
                If txtmc.Text <> "" Then FormSqlWhere = FormSqlWhere & " and [名称] like '%" & txtmc.Text.Replace("'", "''") & "%'"
                If txtjhm.Text <> "" Then FormSqlWhere = FormSqlWhere & " and [券号码] like '%" & txtjhm.Text.Replace("'", "''") & "%'"
                ' The amount filter applies only while chkje is checked and matches NUDje.Value
                ' exactly.
                If chkje.Checked Then FormSqlWhere = FormSqlWhere & " and [金额] = " & NUDje.Value
                If cmbsyfs.Text <> "所有" Then FormSqlWhere = FormSqlWhere & " and 使用方式 ='" & cmbsyfs.Text & "'"
                If cmbzt.Text <> "所有" Then FormSqlWhere = FormSqlWhere & " and 状态 ='" & cmbzt.Text & "'"
                If cmbonlyhy.Text <> "所有" Then
                    If cmbonlyhy.Text = "仅限会员" Then FormSqlWhere = FormSqlWhere & " and 仅限会员使用 = true "
                    If cmbonlyhy.Text = "无需会员" Then FormSqlWhere = FormSqlWhere & " and 仅限会员使用 = false "
                End If

                If txthykh.Text <> "" Then FormSqlWhere = FormSqlWhere & " and 会员卡号 like '%" & txthykh.Text.Replace("'", "''") & "%'"
                ' The date filters apply only while their checkbox is checked; between includes
                ' both ends, and each value is formatted with OC_format_DateTime inside the
                ' delimiters shown.
                If chkyxq_start.Checked Then FormSqlWhere = FormSqlWhere & " and [起始日期] between ###" & DTPyxq_start1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPyxq_start2.Value.ToString(OC_format_DateTime) & "###"
                If chkyxq_end.Checked Then FormSqlWhere = FormSqlWhere & " and [终止日期] between ###" & DTPyxq_end1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPyxq_end2.Value.ToString(OC_format_DateTime) & "###"

                ' Removes the leading " and" (four characters), so " and [金额] = 50" becomes " [金额]
                ' = 50". With no filter set the text stays empty and no where is added.
                If FormSqlWhere.StartsWith(" and") Then FormSqlWhere = FormSqlWhere.Substring(4)

            Case "outform_in_sqlstr"
                '通过外部传入的sql语句直接进行查询     
                FormSqlWhere = Outform_in_Sqlstr

        End Select

        '是否制定查询语句、是否与原sql语句组合。每类查询方式都不同
        If FormSqlWhere <> "" Then SqlStr.Append(" where " & FormSqlWhere)
        SqlStr.Append(" order by [券号码] ")

        ' The wait prompt is shown only for searches from the form's own controls; the Finally
        ' block matches this, so Prompt_Proc_Close runs only when the prompt was opened.
        Cursor = Cursors.WaitCursor
        Try
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                    '这时是内部制作框，不要外部控制
                Case Else
                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    ' Lets the prompt paint before the blocking query starts.
                    Application.DoEvents()
            End Select

            CNmain.RunSql(SqlStr.ToString, DTReader)

            sqlReader = DTReader

            ' A new DataTable on every search, wired to CLass_Dgv together with the reader, the
            ' grid, the total settings, row numbering and row headers.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = sqlReader  '这时sqlReader的值
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text  '列标题 当金额所在的列为0时上边赋值
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            ' The order matters: the table is filled from the reader, then the total row is added,
            ' then it is bound. Look_Jhm and btnlook_crjjr_Click reject the final grid row, and
            ' btnchg_mult_Click stops before it.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If
        Catch ex As Exception
            ' The error is shown and the sub ends; Finally still closes the reader, restores the
            ' cursor and closes the prompt.
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            ' sqlReader is still Nothing when RunSql threw before the assignment.
            If IsNothing(sqlReader) = False Then
                sqlReader.Close()
            End If
            Cursor = Cursors.Default
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                    '这时是内部制作框，不要外部控制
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
        Dim DJJ_CLASS As New Class_djj
        DJJ_CLASS.OPEN_window_djj_Add()
    End Sub

    ''' <summary>
    ''' Handles both the select button and double-click. In a pick mode it returns the current row
    ''' only, even in multi mode. In management mode both pick buttons are hidden, so it opens the
    ''' voucher instead.
    ''' </summary>
    Private Sub BtnSelect_Sp_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_jhm_1.Click, DGV.DoubleClick
        '返回选择的代金券、或者打开代金券窗口
        If BtnSelect_jhm_1.Visible Or BtnSelect_jhm_2.Visible Then Call Ret_jhm()
        If Not BtnSelect_jhm_1.Visible And Not BtnSelect_jhm_2.Visible Then Call Look_Jhm()
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        ' Enter only returns a selection in a pick mode; in management mode it does nothing.
        If e.KeyCode = Keys.Enter Then
            If BtnSelect_jhm_1.Visible Or BtnSelect_jhm_2.Visible Then Call Ret_jhm()
        End If
    End Sub

    Private Sub BtnSelect_Jhm_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_jhm_2.Click
        '选择一个或多个
        Dim i As Integer = 0
        Dim R As DataGridViewRow
        ' Collects, in grid order, the codes of selected rows with a non-empty 券号码, growing the
        ' array one slot at a time; if none qualify, Select_Jhm_2 keeps its old contents and the
        ' dialog stays open.
        For Each R In DGV.Rows
            If R.Selected And R.Cells("券号码").Value.ToString <> "" Then
                If i = 0 Then
                    ReDim Select_Jhm_2(i)
                Else
                    ReDim Preserve Select_Jhm_2(i)
                End If
                Select_Jhm_2(i) = R.Cells("券号码").Value.ToString
                i = i + 1
            End If
        Next

        If i = 0 Then
            MsgBox("请先选择表格中的券号码！", MsgBoxStyle.Information)
            Exit Sub
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Ret_jhm()

        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的券号码！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Replaces any earlier result with a one-element array.
        ReDim Select_Jhm_2(0)
        Select_Jhm_2(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("券号码").Value.ToString()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        '作用：删除选中的代金券——逻辑删除。即删除后还可查询到，只不过标记本张券已删除。用于核算

        If MsgBox("您确认要删除这些选中的代金券吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim CLass_djj As New Class_djj

        Dim i As Integer
        Dim flag_sel As Boolean = False
        Dim Del_jhm_Ar() As String = New String() {}
        Dim Ar_i As Integer = -1
        ' Walks backwards because RemoveAt shifts the indexes of later rows; the codes therefore
        ' reach Djj_Del in reverse grid order.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected Then
                Ar_i += 1
                ReDim Preserve Del_jhm_Ar(Ar_i)
                Del_jhm_Ar(Ar_i) = DGV.Rows(i).Cells("券号码").Value.ToString()
                DGV.Rows.RemoveAt(i)
                flag_sel = True
            End If
        Next

        '如果没有选中的代金券则警告
        If flag_sel = False Then
            MsgBox("您还没有选中代金券，请点击表格进行选择")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        CLass_djj.Djj_Del(Del_jhm_Ar)

        '修改dgv的序号
        CLass_Dgv.OC_Dgv_XH_rewrite()

        Cursor = Cursors.Default
        MsgBox("删除操作完成！", MsgBoxStyle.Information)

    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        '还要用另一个指定的窗体名称等。因为在窗体用时指定名称有重复的，需要弹出窗口能指定的名称。而本窗体又需要多个名称不能重复。所以
        Dim TabName As String = Me.Name & "." & DGV.Name
        Return TabName
    End Function

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim F_DgvMenu As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)

        If F_DgvMenu Is Nothing OrElse F_DgvMenu.IsDisposed Then
            Exit Sub
        End If
        ' Opens the grid settings menu at the mouse pointer.
        F_DgvMenu.Left = MousePosition.X
        F_DgvMenu.Top = MousePosition.Y
        F_DgvMenu.ShowDialog()
        F_DgvMenu.Dispose()
    End Sub

    ''' <summary>
    ''' Returns 2 when the grid has no rows; otherwise it returns the dialog result as an Integer,
    ''' and btnchg_mult_Click treats 1 (the value of DialogResult.OK) as all rows.
    ''' </summary>
    Private Function Select_Hy_Proc() As Integer
        '是否选中所有。返回0没选中。1表示是所有的项目。2代表没有在表格查询到数据
        If DGV.Rows Is Nothing Then
            MessageBox.Show("请先在表格中查询出代金券!")
            Return 2
        End If
        If DGV.Rows.Count = 0 Then
            MessageBox.Show("请先在表格中查询出代金券!")
            Return 2
        End If
        Using F_select As New Frmselect_window
            F_select.btnall.Text = "所有代金券"
            F_select.btnselect.Text = "选中的代金券"
            Return F_select.ShowDialog
        End Using
    End Function

    Private Sub frmhyxx_find_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '只能在窗体显示之后让txthykh获得光标
        If txthykh.Visible Then
            txthykh.Focus()
        End If
    End Sub

    Private Sub btnchg_mult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg_mult.Click
        '批量更改选中的代金券信息
        Dim SELECT_HY_TYPE = Select_Hy_Proc()
        If SELECT_HY_TYPE = 2 Then
            Exit Sub
        End If

        Try
            Dim jhm_Ar() As String = Nothing
            Dim Ar_i As Integer = -1
            Dim i As Integer
            ' Stops at Rows.Count - 2, leaving out the final row; any result other than 1 collects
            ' only the selected rows.
            For i = 0 To DGV.Rows.Count - 2
                If SELECT_HY_TYPE = 1 _
                Or DGV.Rows(i).Selected Then
                    Ar_i += 1
                    ReDim Preserve jhm_Ar(Ar_i)
                    ' The cell value is stored without ToString.
                    jhm_Ar(Ar_i) = DGV.Rows(i).Cells("券号码").Value
                End If
            Next
            Dim f_chg_mult As New frmDjj_Mult_chg(jhm_Ar)
            If f_chg_mult Is Nothing OrElse f_chg_mult.IsDisposed Then
                Exit Sub
            End If

            f_chg_mult.ShowDialog()

        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub btnchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchg.Click
        '更改当前代金券信息
        Look_Jhm()
    End Sub
    ''' <summary>
    ''' Opens the voucher of the current row in view mode; a missing current row and the final row
    ''' are rejected first.
    ''' </summary>
    Private Sub Look_Jhm()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中代金券！", MsgBoxStyle.Information)
            Exit Sub
        End If
        If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选中代金券！", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim CLass_djj As New Class_djj
        CLass_djj.OPEN_window_djj_LOOK(DGV.CurrentRow.Cells("券号码").Value.ToString)


    End Sub

    Private Sub btnlook_crjjr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook_crjjr.Click
        '查询出券的出入记录
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中代金券！", MsgBoxStyle.Information)
            Exit Sub
        End If
        If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选中代金券！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The record search is shown modeless and then filled in: the voucher code, type 代金券 and a
        ' date range from OC_Min_Date to now, before Find_sp runs.
        Dim F_crj_Find As New frmqt_crj_find

        If F_crj_Find Is Nothing OrElse F_crj_Find.IsDisposed Then
            Exit Sub
        End If
        F_crj_Find.Show()
        F_crj_Find.txthykh.Text = DGV.CurrentRow.Cells("券号码").Value.ToString
        F_crj_Find.cmbjsfs.Text = "代金券"
        F_crj_Find.DTPrq1.Value = OC_Min_Date
        F_crj_Find.DTPrq2.Value = Now()
        F_crj_Find.Find_sp()
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call Show_Help("代金券")
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        ' Only a right button release goes to proc_dgv_mouse_right, together with the screen
        ' position of the pointer.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
