' Finds text in the visible cells of a caller's DataGridView, selects every matching row, scrolls
' to the first match and closes. The constructor keeps the grid, and the find button searches it.
' Escape or the close button closes without searching.
Option Compare Text
Public Class frmdgvmenu_find
    Dim Dgv As DataGridView
    Sub New(ByRef _DGV As DataGridView)
        InitializeComponent()
        Dgv = _DGV
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub frmDgvMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmdgvmenu_find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Btnfind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnfind.Click
        Dim dd As Integer
        dd = -1
        ' Each row is deselected before it is tested, so afterwards only this search's matches
        ' stay selected.
        For c As Integer = 0 To Dgv.Rows.Count - 1 '逐行匹配
            Dgv.Rows(c).Selected = False
            For cn As Integer = 0 To Dgv.Columns.Count - 1  '按列名机找
                ' Hidden columns and empty cells are skipped, and Exit For stops at a row's first
                ' matching cell.
                If Dgv.Columns(cn).Visible = True AndAlso Dgv.Rows(c).Cells(cn).Value IsNot Nothing Then
                    Dim rval As String = Dgv.Rows(c).Cells(cn).Value.ToString
                    ' Like mode matches substrings, so "12" finds "A123". Otherwise the whole cell
                    ' must equal the text, ignoring case.
                    If optfind_like.Checked = True Then
                        If rval.IndexOf(Txtname.Text) >= 0 Then
                            Dgv.Rows(c).Selected = True
                            ' dd keeps the first matching row index. Its value stays -1 when
                            ' nothing matched.
                            If dd = -1 Then dd = c
                            Exit For
                        End If
                    Else
                        If rval.ToUpper = Txtname.Text.ToUpper Then
                            Dgv.Rows(c).Selected = True
                            If dd = -1 Then dd = c
                            Exit For
                        End If
                    End If
                End If
            Next
        Next
        If dd > -1 Then
            set_DGVFirstDisplayedScrollingRowIndex(dd)
        End If
        Me.Close()
    End Sub
    Private Sub set_DGVFirstDisplayedScrollingRowIndex(ByVal rowval As Integer)
        Try
            ' Setting this can throw for a row that cannot be shown. The error is ignored so the
            ' form still closes.
            Dgv.FirstDisplayedScrollingRowIndex = rowval
        Catch ex As Exception

        End Try
    End Sub
End Class
