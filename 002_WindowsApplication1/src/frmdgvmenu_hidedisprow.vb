' Lets the user filter the rows of a grid passed to the constructor: it lists the visible column
' headers, then shows only matching rows or hides them, based on a chosen column's formatted text.
' Another button makes every row visible again. Both actions clear the grid's current cell first
' and then close the form. Text "=" comparisons here ignore case.
Option Compare Text
Public Class frmdgvmenu_hidedisprow
    Dim Dgv As DataGridView
    ''' <summary>
    ''' 将一个 DataGridView 传送到窗体 _Dgv
    ''' </summary>
    Public Sub New(ByRef _DGV As DataGridView)
        InitializeComponent()
        Dgv = _DGV
        Dim I As Integer
        ' The blank first entry means no column is chosen; Btnfind_Click refuses to search while
        ' it stays selected.
        cmbcolname.Items.Add("")
        For I = 0 To Dgv.Columns.Count - 1
            If Dgv.Columns(I).Visible Then '只显示“显示列”的列名
                cmbcolname.Items.Add(Dgv.Columns(I).HeaderText)
            End If
        Next
        cmbcolname.Text = ""
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub frmDgvMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close() ':按键盘ESC键退出
    End Sub

    Private Sub frmdgvmenu_find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Btnfind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnfind.Click
        If cmbcolname.Text = "" Then MessageBox.Show("请先选择要查找的表格列名") : Exit Sub
        Dim Row As DataGridViewRow
        Dim str$
        ' The grid refuses to hide the row that holds the current cell, so the cell is cleared
        ' first.
        Dgv.CurrentCell = Nothing '强制取消表格当前光标，主要针对第一行。
        Dim colIndex As Integer = -1
        For Each col As DataGridViewColumn In Dgv.Columns
            ' If headers repeat, the first visible match wins.
            If colIndex < 0 AndAlso col.Visible AndAlso col.HeaderText = cmbcolname.Text Then colIndex = col.Index
        Next
        For Each Row In Dgv.Rows
            If Row.IsNewRow Then Continue For
            str = Row.Cells(colIndex).FormattedValue.ToString
            Dim flag As Boolean = False
            ' Contains is case-sensitive, so "Apple" matches "pp" but not "PP". Empty search text
            ' matches every row.
            If optfind_like.Checked Then
                If str.IndexOf(Txtname.Text) >= 0 Then flag = True
            Else
                ' Whole-value match ignoring case: "abc" equals "ABC".
                If str.ToUpper = Txtname.Text.ToUpper Then flag = True
            End If
            If optdisp.Checked Then
                Row.Visible = flag
            Else
                Row.Visible = Not flag
            End If
        Next
        Me.Close()
    End Sub

    Private Sub btndispall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndispall.Click
        Dgv.CurrentCell = Nothing '强制取消表格当前光标，主要针对第一行。
        Dim Row As DataGridViewRow
        For Each Row In Dgv.Rows
            Row.Visible = True
        Next
        Me.Close()
    End Sub
End Class
