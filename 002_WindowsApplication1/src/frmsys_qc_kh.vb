Option Compare Text
Imports System.Data.OleDb
Imports System.Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx

Public Class frmsys_qc_kh
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
    Dim Item_Type As String = "客户"
    Dim Chg_kh_Flag As Boolean = False

    ''' <summary>
    ''' 构造函数
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()   '此调用是设计器所必需的。
        SetIcon(Me)
        ' The form closes at once if the user lacks this right.
        If OC_Check_Ygqx("增加客户", True, "") = False Then Me.Close() : Exit Sub
    End Sub

    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_Uc_Find_windows_Kh(UC_find_windows_kh1, False)
        Lbhjje.Text = "0.00"
        Find_sp(True)
    End Sub

    ''' <summary>
    ''' Every key pressed in the filter control reruns the query.
    ''' </summary>
    Private Sub UC_find_windows_kh1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_find_windows_kh1.KeyDown
        Find_sp(False)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "客户信息", "")
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub '防止重复窗体
        ' Export is enabled only for users holding the export right. Printing stays available.
        F.btnoutxls.Enabled = OC_Check_Ygqx("导出客户", False, "")
        F.ShowDialog()
        F.Dispose()
    End Sub


    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp(False)
    End Sub

    Private Sub Find_sp(Optional ByVal Init_Dgv_flag As Boolean = False)
        ' Answering No keeps the unsaved edits and drops the new query. Any other path clears the
        ' flag, because reloading the grid discards the edits.
        If Chg_kh_Flag = True Then If MessageBox.Show("当前表格里客户还没有保存，您确认不要保存吗？", "提示保存", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Chg_kh_Flag = False

        Dim Sqlfilter As String = ""
        SqlStr = New StringBuilder
        ' The balance is derived, not stored. For example, 1000 total - 300 received - 200 received in advance - 0
        ' rounding = 500 due.
        SqlStr.Append("select [客户编号],[客户],[类别], [联系人1], [电话], [手机]," & _
                       "[货款结算方式], [总金额]-[已收款]-[已预收]-[总去零] as [应收款]")
        SqlStr.Append(" from [客户信息] ")


        If Init_Dgv_flag = True Then
            ' The " 1=0 " filter matches no rows, so the first load builds the grid columns with
            ' an empty table.
            Sqlfilter = " 1=0 "
        Else
            Sqlfilter = UC_find_windows_kh1.Get_SQLstr()
        End If

        If Sqlfilter <> "" Then
            ' The base query has no where clause, so the first filter goes in as " where ".
            If SqlStr.ToString.IndexOf(" where ") < 0 Then
                SqlStr.Append(" where " & Sqlfilter)
            Else
                SqlStr.Append(" and " & Sqlfilter)
            End If
        End If

        SqlStr.Append(" order by [客户编号] ")

        Dim Myread As OleDb.OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        Try

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Application.DoEvents()

            CNmain.RunSql(SqlStr.ToString, Myread)

            ' A fresh DataTable per query keeps rows from an earlier search out of the new result.
            Dt = New DataTable
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = Myread
                .T_Dgv = DGV
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Me.Name & "." & DGV.Name
                .OC_SQLreader_fill_DT()
                .OC_Dt_To_Dgv()
            End With

            ' The grid starts read-only in the designer. After each load, only the 应收款 column is
            ' opened for editing.
            DGV.ReadOnly = False
            For I As Integer = 0 To DGV.Columns.Count - 1
                Dim strDgvnm As String
                strDgvnm = DGV.Columns(I).Name
                If strDgvnm = "应收款" Then
                    DGV.Columns(I).ReadOnly = False
                Else
                    DGV.Columns(I).ReadOnly = True
                End If
            Next

            cmp_hj()

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            ' Exit Sub here still runs the Finally block, so the reader, cursor and prompt are
            ' always released.
            Exit Sub
        Finally
            If Not IsNothing(Myread) Then Myread.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub cmp_hj()
        Dim Sum As Decimal = 0
        Dim f As DataGridViewRow
        For Each f In DGV.Rows
            Sum += OC_DbFiledVal_Ret_DecimalVal(f.Cells("应收款").Value.ToString)
        Next
        Lbhjje.Text = Sum.ToString(LOA_Str_dj_xsd)
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' 判断改过后的值，是不是可以改变了
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        Dim strDgvnm As String

        ' While the grid is read-only, for example before the first query finishes, values are not
        ' checked.
        If DGV.ReadOnly = True Then Exit Sub
        Dim iRow As Integer = e.RowIndex
        strDgvnm = DGV.Columns(e.ColumnIndex).Name
        If strDgvnm = "应收款" Then
            Try
                If Not IsNumeric(e.FormattedValue.ToString) Then
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                    Exit Sub
                End If
                ' CDec can still overflow on a numeric string. The Catch below turns that into the
                ' same "numbers only" message.
                If CDec(e.FormattedValue.ToString) > OC_Max_Val Then
                    MsgBox("您录入的数值过大，请检查！")
                    e.Cancel = True
                    Exit Sub
                End If
                ' The parsed Decimal is written back before the edit commits, so cmp_hj below
                ' already sums the new value.
                If e.FormattedValue.ToString <> DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString Then Chg_kh_Flag = True
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString)
                cmp_hj()
            Catch ex As Exception
                e.Cancel = True
                MsgBox("要求录入数字！", MsgBoxStyle.Information)
            End Try
        End If

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If MsgBox("您确认要删除这些选中的客户吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim StrArr(-1) As String
        Dim N As Integer = -1
        Dim otherflag As Boolean = False

        ' Rows are walked from the bottom up because RemoveAt shifts the indexes of every later
        ' row.
        For J As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(J).Selected = True Then
                N += 1
                ReDim Preserve StrArr(0 To N)
                StrArr(N) = DGV.Rows(J).Cells("客户编号").Value.ToString
                DGV.Rows.RemoveAt(J)
                otherflag = True
            End If
        Next

        ' If no whole row is selected, only the current row is deleted. With no current row, the
        ' array stays empty.
        If otherflag = False Then
            If DGV.CurrentRow IsNot Nothing Then
                N += 1
                ReDim Preserve StrArr(0 To N)
                StrArr(N) = DGV.CurrentRow.Cells("客户编号").Value.ToString
                DGV.Rows.Remove(DGV.CurrentRow)
            End If
        End If

        Dim CLass_Kh As New Class_Kh
        CLass_Kh.KH_Del(StrArr)
        ' This runs after all removals, so it sees the grid without the deleted rows.
        CLass_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("删除操作完成！", MsgBoxStyle.Information)
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim Class_Kh As New Class_Kh
        Class_Kh.OPEN_window_KH_Add()

    End Sub

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        Look_kh()
    End Sub

    Private Sub Look_kh()
        If DGV.CurrentRow Is Nothing Then MsgBox("请先在表格中选中客户！", MsgBoxStyle.Information) : Exit Sub
        Dim Class_Kh As New Class_Kh
        Class_Kh.OPEN_window_KH_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("客户编号").Value.ToString)
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim o As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        If o Is Nothing OrElse o.IsDisposed Then Exit Sub '防止重复窗体
        o.Left = MousePosition.X
        o.Top = MousePosition.Y
        o.ShowDialog()
        o.Dispose()
    End Sub


    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If MessageBox.Show("您确认要保存这些期初值吗？", "保存", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Dim StrKhbh As String = ""
        Dim DblQCYSJE As Decimal = 0

        Dim Myread As OleDb.OleDbDataReader = Nothing

        Dim i As DataGridViewRow
        Dim CLass_Kh As New Class_Kh

        Try
            Me.Cursor = Cursors.WaitCursor
            For Each i In DGV.Rows
                StrKhbh = i.Cells("客户编号").Value.ToString
                DblQCYSJE = i.Cells("应收款").Value

                CLass_Kh.Set_KH_QCJE(StrKhbh, StrKhbh, DblQCYSJE)
            Next
            Me.Cursor = Cursors.Default
            ' The flag is cleared only after every row is written. A failure part way leaves
            ' earlier rows saved and the flag still set.
            Chg_kh_Flag = False
            MessageBox.Show("保存成功！")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("保存失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(Myread) Then Myread.Close()
        End Try

    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
