' Filters a DataGridView down to the rows a user picks, and toggles its 选取 checkbox column by
' mouse or keyboard. DgvSelect_row_proc uses a dialog to ask for all rows or only checked ones,
' drops a trailing summary row, deletes unchecked rows and renumbers 序号. The two handlers set the
' 选取 values that DgvSelect_row_proc later reads.
Option Compare Text
Imports WindowsApplication1.MyProg

Namespace DgvSelect
Module DgvSelect
    ''处理dgv表,选中行
    Public Function DgvSelect_row_proc(ByRef DGV As DataGridView, ByVal prompt_text As String, ByVal check_sumrow_colname As String, ByVal Prompt_Flag As Boolean) As Boolean

        ' An unbound grid fails with a prompt. An empty grid returns True, and Prompt_Flag only
        ' decides whether that case shows the message.
        If DGV.DataSource Is Nothing Then
            MessageBox.Show("请先在表格中筛选出" & prompt_text & "！")
            Return False

        ElseIf DGV.Rows Is Nothing Then
            If Prompt_Flag = True Then
                MessageBox.Show("请先在表格中筛选出" & prompt_text & "！")
                Return True
            Else
                Return True
            End If

        ElseIf DGV.Rows.Count = 0 Then
            If Prompt_Flag = True Then
                MessageBox.Show("请先在表格中筛选出" & prompt_text & "！")
                Return True
            Else
                Return True
            End If

        ElseIf Check_DGV_ColName_Exist_Flag(DGV, "选取") = False Then
            Return False
        End If


        Dim sel_row_frm As New Frmselect_window
        sel_row_frm.btnall.Text = "所有" & prompt_text
        sel_row_frm.btnselect.Text = "选中的" & prompt_text
        Dim sel_flag As Integer = sel_row_frm.ShowDialog
        sel_row_frm.Dispose()

        ' Read as an integer, a result of 2 (Cancel) aborts, 1 keeps all rows, and any other
        ' result keeps only the checked rows.
        If sel_flag = 2 Then Return False

        '先将红框那行隐藏... 
        Dim check_sumrow_flag As Boolean = False
        Try

            ' A last row whose cell in check_sumrow_colname is Nothing or empty is treated as a
            ' summary row. An unknown column name throws, and the method returns False.
            If DGV.Rows(DGV.Rows.Count - 1).Cells(check_sumrow_colname).Value Is Nothing Then
                check_sumrow_flag = True
            ElseIf DGV.Rows(DGV.Rows.Count - 1).Cells(check_sumrow_colname).Value.ToString = "" Then
                check_sumrow_flag = True
            End If
        Catch ex As Exception
            MessageBox.Show("检查最后是否为合计行，失败！" & vbCrLf & ex.Message)
            Return False
        End Try

        If check_sumrow_flag Then DGV.Rows.RemoveAt(DGV.Rows.Count - 1)

        If sel_flag = 1 Then Return True


        '先删除所有没有选中的
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Cells("选取").Value = False Then
                DGV.Rows.RemoveAt(i)
            End If
        Next
        '再设置序列号
        DGV.Columns("序号").ReadOnly = False
        For i As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(i).Cells("序号").Value = (i + 1).ToString
        Next
        DGV.Columns("序号").ReadOnly = True

        Return True
    End Function


    '单击dgv复选框列,改变行内复选框的状态
    Public Sub DGV_CellMouseClick(ByRef DGV As DataGridView, ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex = -1 Then Exit Sub
        If Not DGV.Columns(e.ColumnIndex).Name = "选取" Then Exit Sub
        ' A DBNull cell becomes checked instead of being negated.
        If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
            DGV.Rows(e.RowIndex).Cells("选取").Value = True
        Else
            DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
        End If

        Dim f_select As Boolean = CBool(DGV.Rows(e.RowIndex).Cells("选取").Value)


        ' Clicking the last row's checkbox copies its new state to every row.
        If e.RowIndex = DGV.Rows.Count - 1 Then
            For i As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Cells("选取").Value = f_select
            Next
        End If
    End Sub

    '当在DGV表中按空格键，改变内的数据 
    Public Sub DGV_KeyDown(ByRef DGV As DataGridView, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode

            Case Keys.Space
                If DGV.CurrentRow Is Nothing Then Exit Sub
                ' Unlike the mouse handler, the space key leaves a DBNull cell alone and never
                ' spreads the last row's state to other rows.
                If DGV.CurrentRow.Cells("选取").Value Is DBNull.Value Then Exit Sub
                DGV.CurrentRow.Cells("选取").Value = Not DGV.CurrentRow.Cells("选取").Value

        End Select
    End Sub
End Module
End Namespace
