' Lists the member grade-change records that fall in a date range, with optional filters on card
' number, original grade and new grade. Find_sp builds the query and hands the reader, a fresh
' DataTable and the grid to CLass_Dgv, which fills and binds them in a fixed order. Rows are
' ticked through the 选取 column by mouse or Space key. Deleting the ticked records (or the current
' row if none is ticked) sets each member's grade back to the original grade, logs the action and
' re-runs Find_sp so the grid shows the new state.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports System.Data.OleDb

Public Class frmhyxx_chg_nj_looklist
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' If the permission check returns False, the form is closed and the constructor exits at
        ' once.
        If OC_Check_Ygqx("报表_会员积分汇总\明细", True, "") = False Then
            Me.Close() : Exit Sub
        End If
    End Sub
    Private Sub frmreport_sysrec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The search range opens with the shared report start and end dates.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        ' Both grade lists are filled by the same helper, so the two filters offer the same
        ' choices.
        Fill_hyxx_nj(cmbnj_sou)
        Fill_hyxx_nj(cmbnj_new)
        txthykh.Text = ""
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frm As frmprndgv
        ' The key passed here matches Get_Tab_Dgv_Name, so printing and grid filling use the same
        ' table name.
        frm = New frmprndgv(DGV, Me.Name & "." & DGV.Name, "会员年级更新记录", "")
        ' The dialog is shown only if the print form still exists and has not been disposed.
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Public Sub Find_sp()
        Dim Sumcol_Text As String = "", Sumcol_hjcols As String() = {}
        Dim sqls As String = ""
        Dim SQLREADER As OleDbDataReader = Nothing
        Cursor = Cursors.WaitCursor
        Try
            Dim wherestr As String = ""
            sqls = "select 会员卡号,更新时间,原年级,新年级,备注,id from 会员年级升级记录表 "
            ' BETWEEN includes both ends, so records stamped exactly at DTPrq1 or DTPrq2 are
            ' returned.
            sqls = sqls & " where  [更新时间] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            ' An empty box adds no condition. Single quotes are doubled so the typed value stays
            ' inside the SQL literal: O'Neil becomes O''Neil.
            If txthykh.Text <> "" Then sqls = sqls & " and 会员卡号='" & txthykh.Text.Replace("'", "''") & "'"
            If cmbnj_sou.Text <> "" Then sqls = sqls & " and 原年级='" & cmbnj_sou.Text.Replace("'", "''") & "'"
            If cmbnj_new.Text <> "" Then sqls = sqls & " and 新年级='" & cmbnj_new.Text.Replace("'", "''") & "'"
            ' The highest id comes first, so the newest records head the list.
            sqls = sqls & " order by id desc"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(sqls, SQLREADER)
            ' A new DataTable is made for each search so rows from an earlier search are not
            ' carried over.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt : CLass_Dgv.T_SQLreader = SQLREADER : CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text : CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True : CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            ' These three calls run in this order: the reader fills Dt, the select column is
            ' added, then Dt is bound to DGV.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The 选取 column is visible only when the grid allows multi-select.
            DGV.Columns("选取").Visible = DGV.MultiSelect

        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Exit Sub here still runs the Finally block, so the reader is closed and the cursor
            ' and prompt are reset after an error too.
            Exit Sub
        Finally
            If Not IsNothing(SQLREADER) Then SQLREADER.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function


    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Clicks on row or column headers report index -1 and are ignored.
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        If DGV.Columns(e.ColumnIndex).Name <> "选取" Then Exit Sub
        ' A DBNull tick cell becomes True on its first click. Later clicks flip it.
        If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
            DGV.Rows(e.RowIndex).Cells("选取").Value = True
        Else
            DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
        End If
        Dim vl_boolean As Boolean
        vl_boolean = CBool(DGV.Rows(e.RowIndex).Cells("选取").Value)
        ' Clicking the last row copies its new state to every row. With 10 rows, ticking row index
        ' 9 ticks all 10.
        If e.RowIndex = DGV.Rows.Count - 1 Then
            For i As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("选取").Value = vl_boolean
            Next
        End If
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Space
                If DGV.CurrentRow Is Nothing Then Exit Sub
                ' Unlike a mouse click, Space leaves a DBNull tick cell unchanged.
                If DGV.CurrentRow.Cells("选取").Value Is DBNull.Value Then Exit Sub
                DGV.CurrentRow.Cells("选取").Value = Not DGV.CurrentRow.Cells("选取").Value
        End Select
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click is passed to the shared handler with the current screen mouse
            ' position.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
    ''' <summary>
    ''' Returns -1 without showing a dialog when there are no rows. Otherwise it returns the
    ''' selection dialog's result as an integer.
    ''' </summary>
    Private Function Select_Sp_Proc(ByVal Prompt_Flag As Boolean) As Integer
        If DGV.Rows Is Nothing Then
            If Prompt_Flag Then MessageBox.Show("请先在表格中查询出更新记录!")
            Return -1
        End If
        If DGV.Rows.Count = 0 Then
            If Prompt_Flag Then MessageBox.Show("请先在表格中查询出更新记录!")
            Return -1
        End If
        '---弹出选择窗

        Dim tfrm As New Frmselect_window
        tfrm.btnall.Text = "所有更新记录" : tfrm.btnselect.Text = "选中的更新记录"

        Return tfrm.ShowDialog()
    End Function

    ''' <summary>
    ''' Every path returns False, so the removal on the caller's next line does not run.
    ''' </summary>
    Private Function Check_Dgv_Last_Row_Is_SumRow_FLag() As Boolean
        Try
            Return False
        Catch ex As Exception
            MessageBox.Show("检查最后是否为合计行，失败！" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Narrows the grid in place. After it runs, the grid no longer matches the last query until
    ''' Find_sp runs again.
    ''' </summary>
    Private Function New_Doc_Tool() As Boolean
        '准备dgv的数据源
        If DGV.DataSource Is Nothing Then
            MessageBox.Show("请先在表格中筛选出更新记录！")
            Return False
        End If

        Dim tmp_result As Integer = Select_Sp_Proc(False)
        ' A result of 2 (DialogResult.Cancel) abandons the job, and 1 (DialogResult.OK) keeps
        ' every row. Any other value keeps only the ticked rows.
        If tmp_result = 2 Then Return False
        If Check_Dgv_Last_Row_Is_SumRow_FLag() Then DGV.Rows.RemoveAt(DGV.Rows.Count - 1)
        If tmp_result = 1 Then
            Return True
        End If
        '如果选中的单据，将没有选中的单据,删除
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            ' Rows are removed from the bottom up, so RemoveAt does not shift the rows still to be
            ' visited.
            If DGV.Rows(i).Cells("选取").Value = False Then DGV.Rows.RemoveAt(i)
        Next
        '改变dgv的序时
        DGV.Columns("序号").ReadOnly = False
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("序号").Value = (i + 1).ToString()
        Next
        DGV.Columns("序号").ReadOnly = True
        Return True
    End Function

    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        ' Answering No leaves both the records and the members' grades unchanged.
        If MsgBox("您确认要删除这些选中的年级更改记录吗？" & vbCrLf & "删除后会员的年级会变更为【原年级】", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim tmp_class As New Class_hy
        Dim flag_have_filed As Boolean = False
        ' The index starts at -1, so the number of collected records is always hykh_index + 1.
        Dim hykh_index As Integer = -1
        Dim hykh_arry() As String = Nothing

        Dim nj1_arry() As String = Nothing
        Dim nj2_arry() As String = Nothing
        Dim id() As Long = Nothing
        Try
            ' The four arrays grow together and are read by the same index, so entry k describes
            ' one record.
            For ii As Integer = DGV.Rows.Count - 1 To 0 Step -1
                If DGV.Rows(ii).Cells("选取").Value = True Then
                    hykh_index = hykh_index + 1
                    ReDim Preserve hykh_arry(hykh_index)
                    hykh_arry(hykh_index) = DGV.Rows(ii).Cells("会员卡号").Value.ToString()

                    ReDim Preserve nj1_arry(hykh_index)
                    nj1_arry(hykh_index) = DGV.Rows(ii).Cells("原年级").Value.ToString()
                    ReDim Preserve nj2_arry(hykh_index)
                    nj2_arry(hykh_index) = DGV.Rows(ii).Cells("新年级").Value.ToString()

                    ReDim Preserve id(hykh_index)
                    id(hykh_index) = OC_DbFiledVal_Ret_LongVal(DGV.Rows(ii).Cells("id").Value)

                    flag_have_filed = True
                End If
            Next
            ' When nothing is ticked, the current row is used instead. With no current row the
            ' loop below runs zero times, but the log entry and the "0" message still follow.
            If flag_have_filed = False Then
                If DGV.CurrentRow Is Nothing = False Then
                    hykh_index = hykh_index + 1
                    ReDim Preserve hykh_arry(hykh_index)
                    hykh_arry(hykh_index) = DGV.CurrentRow.Cells("会员卡号").Value.ToString()

                    ReDim Preserve nj1_arry(hykh_index)
                    nj1_arry(hykh_index) = DGV.CurrentRow.Cells("原年级").Value.ToString()
                    ReDim Preserve nj2_arry(hykh_index)
                    nj2_arry(hykh_index) = DGV.CurrentRow.Cells("新年级").Value.ToString()

                    ReDim Preserve id(hykh_index)
                    id(hykh_index) = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("id").Value)

                End If
            End If
            '撤消更新
            For ii As Integer = 0 To hykh_index
                ' The member's grade is set back to the record's original grade (原年级), matched by
                ' card number.
                CNmain.RunSql("update 会员信息 set 年级 =  '" & nj1_arry(ii).Replace("'", "''") & "'  where 会员卡号='" & hykh_arry(ii).Replace("'", "''") & "'")
                CNmain.RunSql("update 会员信息 set 年级 =  '" & nj1_arry(ii).Replace("'", "''") & "'  where 会员卡号='" & hykh_arry(ii).Replace("'", "''") & "'")
                ' A new change record is written going from the new grade back to the original,
                ' with a note. The overload that takes only the id then receives the record's id.
                tmp_class.Hy_nj_write_hy_up_rec(hykh_arry(ii), Now, nj2_arry(ii), nj1_arry(ii), "批量删除会员年级的更新记录")
                tmp_class.Hy_nj_write_hy_up_rec(id(ii))
            Next

            ' One system log entry is written per delete action, however many records were
            ' processed.
            Sysrec_Add(Now, OC_Curr_Gh, "批量删除会员年级的更新记录")

            MsgBox("操作完成！" & vbCrLf & "共有:" & (hykh_index + 1).ToString & " 个会员被更改", MsgBoxStyle.Information)
            ' Re-querying refreshes the grid so it shows the records as they now stand.
            Find_sp()
        Catch ex As Exception
            MessageBox.Show("批量删除会员年级的更新记录 失败!" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        Look_Hyxx()
    End Sub
    Private Sub Look_Hyxx()
        If DGV.CurrentRow Is Nothing Then Exit Sub


        Dim tmp_Class As New Class_hy

        ' Opens the member view for the card number in the current row.
        tmp_Class.OPEN_window_HY_LOOK(DGV.Rows(DGV.CurrentRow.Index).Cells("会员卡号").Value.ToString)
    End Sub

End Class
