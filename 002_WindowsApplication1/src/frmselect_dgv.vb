' Shows a caller-supplied DataTable in a read-only grid as a modal picker. The constructor stores
' the table and the caption, and the Shown event binds the table to the grid through
' Class_SQLRD_DT_DGV. Typing in txtfind hides rows that have no matching cell. OK, double-click or
' Enter store the current row's grid index in cur_rowindex and close with DialogResult.OK for the
' caller to read, while Close returns Cancel and leaves it at -1.
Option Compare Text
Public Class frmselect_dgv
    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Public TC_REC_mc As String = ""
    Dim DT As New DataTable
    ''' <summary>
    ''' Stays -1 unless Select_Rec finds a current row; it indexes DGV.Rows, not DT.
    ''' </summary>
    Public cur_rowindex As Integer = -1
    Public Sub New(ByVal _ywlx As String, ByVal _DT As DataTable)
        InitializeComponent()
        LBmain.Text = _ywlx
        Me.Text = _ywlx
        DT = _DT

    End Sub
    Private Sub frmtempsave_select_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dgv_Load()
    End Sub
    Private Sub Dgv_Load()
        ' A Nothing table leaves the grid empty and shows no message.
        If IsNothing(DT) Then

        Else
            Try

                ' Every helper property is set before OC_Dt_To_Dgv, which fills DGV from T_Dt.
                Class_Dgv.T_Add_NO = True
                Class_Dgv.T_Dgv = DGV
                Class_Dgv.T_Dt = DT
                Class_Dgv.T_RowHeadersVisible = True
                Class_Dgv.T_SQLreader = Nothing
                Class_Dgv.T_Sumcol_hjcols = New String() {}
                Class_Dgv.T_Sumcol_Text = ""
                Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
                Class_Dgv.OC_Dt_To_Dgv()
                DGV.ReadOnly = True
            Catch ex As Exception
                MessageBox.Show("读取临时保存文件失败！" & vbCrLf & ex.Message)
            End Try
        End If

    End Sub

    Private Sub Btnclose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Exit Sub
    End Sub

    Private Sub btnok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btnok.Click
        Select_Rec()
    End Sub
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DGV.DoubleClick
        Select_Rec()
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        ' Keys.Enter and Keys.Return share one value, so this exits for every key except Enter.
        If e.KeyCode <> Keys.Enter Or e.KeyCode <> Keys.Return Then Exit Sub
        Select_Rec()
    End Sub
    Private Sub Select_Rec()
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选持一行记录！")
            Exit Sub
        End If
        cur_rowindex = DGV.CurrentRow.Index
        ' Setting DialogResult on a modal form closes it.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub fill_dt()
        ' The current cell is cleared first because a DataGridView cannot hide the row that holds
        ' it.
        DGV.CurrentCell = Nothing

        For Each r As DataGridViewRow In DGV.Rows
            Dim bfind As Boolean = False
            For c As Integer = 0 To DGV.Columns.Count - 1
                ' An empty filter shows every row; otherwise a row stays visible if any cell's
                ' text contains the filter, compared upper-cased, so "ab" matches "xABy".
                If txtfind.Text = "" Then
                    bfind = True
                    Exit For
                ElseIf r.Cells(c).Value.ToString.ToUpper.IndexOf(txtfind.Text.ToUpper) >= 0 Then
                    bfind = True
                    r.Visible = True
                End If
            Next
            If bfind Then
                r.Visible = True
            Else
                r.Visible = False
            End If
        Next
    End Sub

    Private Sub txtfind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfind.TextChanged
        fill_dt()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print form gets the same grid and the same form-and-grid name string that Dgv_Load
        ' passes as T_table_Name.
        Dim frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, LBmain.Text, "")
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
