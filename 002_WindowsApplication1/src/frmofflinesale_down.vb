''' <summary>
''' Shows a progress table for a batch of items. Load builds a three-column DataTable (item, total,
''' progress) and binds it to the grid. Callers then add one row per item with Add_Row and address
''' rows by grid index to set totals, bump progress and bring a row into view. Each public method
''' catches its own exception, shows a message box and returns False instead of throwing.
''' </summary>
Public Class frmofflinesale_down
    Dim dt As New DataTable
    Dim dr As DataRow
    Private Sub frmofflinesale_down_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The table has no columns until Load runs, so an earlier Add_Row call fails on the first
        ' column lookup and returns False.
        dt.Columns.Add("项目", GetType(String))
        dt.Columns.Add("总数", GetType(Integer))
        dt.Columns.Add("进度", GetType(Integer))
        dgv.DataSource = dt
        dgv.Columns("项目").Width = 200
        dgv.Columns("总数").Width = 100
        dgv.Columns("进度").Width = 100
        dgv.Columns("项目").ReadOnly = True
        dgv.Columns("总数").ReadOnly = True
        dgv.Columns("进度").ReadOnly = True
    End Sub
    Public Function Add_Row(ByVal ItemName As String, ByVal Total_Rec As Integer) As Boolean
        Try
            dr = dt.NewRow
            dr("项目") = ItemName
            dr("总数") = Total_Rec
            dr("进度") = 0
            dt.Rows.Add(dr)
            Add_Row = True
        Catch ex As Exception
            MessageBox.Show("增加表格项目失败！" & vbNewLine & ex.Message)
            Add_Row = False
        End Try
    End Function
    Public Function Rec_Set_TotalRec(ByVal DgvRow As Integer, ByVal TotalRecNum As Integer) As Boolean
        Try
            dgv.Rows(DgvRow).Cells("总数").Value = TotalRecNum
            Rec_Set_TotalRec = True
        Catch ex As Exception
            MessageBox.Show("表格设置项目总数失败！" & vbNewLine & ex.Message)
            Rec_Set_TotalRec = False
        End Try
    End Function
    Public Function Rec_Add_1(ByVal DgvRow As Integer) As Boolean
        Try
            ' Progress starts at 0 from Add_Row, so after Add_Row("A", 50), three calls with that
            ' row's index leave the grid showing 3 of 50.
            dgv.Rows(DgvRow).Cells("进度").Value += 1
            Rec_Add_1 = True
        Catch ex As Exception
            MessageBox.Show("表格项目进度增加1失败！" & vbNewLine & ex.Message)
            Rec_Add_1 = False
        End Try
    End Function
    Public Function Rec_Display_CurRow(ByVal DgvRow As Integer) As Boolean
        Try
            dgv.CurrentCell = dgv.Rows(DgvRow).Cells(0)
            Rec_Display_CurRow = True
        Catch ex As Exception
            MessageBox.Show("表格项目显示当前行！" & vbNewLine & ex.Message)
            Rec_Display_CurRow = False
        End Try
    End Function
End Class
