' Row-maintenance helpers for a DataGridView bound to a DataTable: they find the first free row
' after the last filled one, clear, insert, delete and move rows, and keep an optional "序号" column
' numbered 1..n. Inserts and moves work on the DataTable taken from DataSource, and new rows get
' type-based defaults from Dt_New_Dr. Deletions act on the grid rows and then renumber through
' Dgv_XH_rewrite. A row counts as empty when the caller-named column's value, as a string, is "".
' Option Compare Text makes the string comparisons here, including the "序号" column-name checks,
' case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class Class_Ywdj_Table
    Public Sou_Dgv_Val As String = ""   '存储第一次显示到dgv中的值,以便区分是否修改，后面用于ajax保存判断处理
    Dim SqlStr As New System.Text.StringBuilder()
    Dim SP As New Class_SP    '声明存储过程操作类
    Dim ColName(100) As String   '录入的列名称
    Dim Col_Default_Val(100) As String  '录入的默认值
#Region "数据表格相关操作"

    ''' <summary>
    ''' 得到dgv第一个空行行号
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <param name="ColName"></param>
    ''' <returns>得到Dgv中的第一个空行行号,没有返回-1</returns>
    ''' <remarks></remarks>
    Public Function Get_First_Empty_RowIndex(ByVal DGV As DataGridView, ByVal ColName As String) As Integer
        ' Starting at 0 means a grid with no filled row in ColName returns 0, the first row.
        ' Return codes: -2 for a missing data source, a blank or unknown column, or any exception,
        ' and -1 when the last row is already filled.
        Dim RowIndex As Integer = 0

        Try
            If DGV.DataSource Is Nothing Then
                '控件没有添加数据源
                Return -2
            End If
            If ColName = "" Then
                '如果列名称为空
                Return -2
            End If
            If Check_DGV_ColName_Exist_Flag(DGV, ColName) = False Then
                '检查列名称是否存在,不存在,则跳出
                Return -2
            End If
            ' Scans from the bottom and stops at the lowest filled row, so the result is the row
            ' right after it and gaps above are ignored. Example: 5 rows with content in rows 0
            ' and 2 gives i=2 and RowIndex=3. With content in row 4, RowIndex becomes 5, which is
            ' past the end, so -1 is returned.
            For i = DGV.Rows.Count - 1 To 0 Step -1
                If OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells(ColName).Value.ToString) <> "" Then
                    '有内容
                    RowIndex = i + 1
                    Exit For
                Else
                    Continue For
                End If
            Next
            If RowIndex > DGV.Rows.Count - 1 Then
                '到底了，没有空行了
                Return -1
            Else
                Return RowIndex
            End If

        Catch ex As Exception
            MessageBox.Show("得到dgv第一个空行失败！" & vbCrLf & ex.Message)
            Return -2
        End Try

    End Function
    
    ''' <summary>
    ''' Clears one row in place by setting every cell to DBNull, keeping the row count unchanged. A
    ''' Nothing grid or an out-of-range RowNum is treated as success and returns True. False is
    ''' returned only when an exception is caught.
    ''' </summary>
    Public Function Dgv_Row_Clear(ByRef DGV As DataGridView, ByVal RowNum As Integer) As Boolean
        Try
            If DGV Is Nothing Then
                Return True
            End If
            If RowNum < 0 Or RowNum > DGV.Rows.Count - 1 Then
                '越界，不处理
                Return True
            End If
            For i = 0 To DGV.Columns.Count - 1
                Dim ColName As String = DGV.Columns(i).Name
                Select Case ColName
                    ' The empty Case keeps the sequence number, so the cleared row stays numbered.
                    Case "序号"
                    Case Else
                        DGV.Rows(RowNum).Cells(i).Value = DBNull.Value

                End Select
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("清空行内容失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 得到指定行删除后的游标行
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <param name="CurRowNum"></param>
    ''' <returns>-1就代表没有行了</returns>
    ''' <remarks></remarks>
    Private Function Get_Cur_POS_Row(ByRef DGV As DataGridView, ByVal CurRowNum As Integer) As Integer
        ' Picks the row that should take focus after row CurRowNum is deleted. -1 means there is
        ' no row to pick.
        Get_Cur_POS_Row = -1
        If CurRowNum = -1 Then
            Exit Function
        End If

        If DGV.DataSource Is Nothing Then
            Exit Function
        End If
        If DGV.Rows.Count = 0 Then
            Exit Function
        End If

        ' A grid with exactly two rows always yields row 0.
        If DGV.Rows.Count - 1 = 1 Then
            '只有一行
            Get_Cur_POS_Row = 0
            Exit Function
        End If

        ' Example with 5 rows: CurRowNum 2 gives 3, the following row. CurRowNum 4, the last row,
        ' gives 3, the row above.
        If CurRowNum + 1 < DGV.Rows.Count - 1 Then
            '不是最后一行
            Get_Cur_POS_Row = CurRowNum + 1

        ElseIf CurRowNum = DGV.Rows.Count - 1 Then
            '是最后一行
            Get_Cur_POS_Row = CurRowNum - 1
        End If
    End Function
    ''' <summary>
    ''' 根据数据库结构创建donwload数据表中的一行新行
    ''' </summary>
    ''' <param name="Dt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Dt_New_Dr(ByRef Dt As DataTable) As DataRow
        ' NewRow gives a detached row with the table's schema. The caller must add it to the table
        ' itself.
        Dt_New_Dr = Dt.NewRow
        For Each DtCol As DataColumn In Dt.Columns
            ' 根据 DtCol.DataType 设置默认值
            Dim DbTypeFullName As Type = DtCol.DataType
            Select Case DbTypeFullName
                Case GetType(Integer), GetType(Long), GetType(Decimal), GetType(Single), GetType(Double) ' 数值型给0
                    Dt_New_Dr.Item(DtCol.ColumnName) = 0
                Case GetType(Boolean) ' 布尔型给 0
                    ' Assigning 0 to a Boolean column stores False.
                    Dt_New_Dr.Item(DtCol.ColumnName) = 0
                Case GetType(DateTime) ' 日期型给 DBNull
                    Dt_New_Dr.Item(DtCol.ColumnName) = DBNull.Value
                Case Else ' 文本型给空
                    ' Only String columns get "". Types not listed above, such as Short, Byte or
                    ' Guid, get DBNull.
                    If DbTypeFullName Is GetType(String) Then
                        Dt_New_Dr.Item(DtCol.ColumnName) = ""
                    Else
                        Dt_New_Dr.Item(DtCol.ColumnName) = DBNull.Value
                    End If
            End Select
        Next
    End Function
    ''' <summary>
    ''' 在Dgv的指定行中插入空行
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <param name="RowPos">要在指定行插入，-1表示在末尾添加</param>
    Public Function Dgv_Insert_Empty_Row(ByRef DGV As DataGridView, ByVal RowPos As Integer, Optional ByVal Insert_RowNum As Integer = 1) As Integer
        Dim Dr As DataRow
        Dim Dt As New DataTable
        Dgv_Insert_Empty_Row = -1
        Dt = CType(DGV.DataSource, DataTable)

        For i = 1 To Insert_RowNum
            Dr = Dt_New_Dr(Dt)
            If RowPos = -1 Then
                '末尾行
                Dt.Rows.Add(Dr)
                Dgv_Insert_Empty_Row = Dt.Rows.Count - 1
            Else
                ' Each insert at the same RowPos pushes the previous one down, so the new rows
                ' form a block starting at RowPos. Example: RowPos 2 with 3 rows fills rows 2, 3
                ' and 4, and the old row 2 moves to 5.
                Dt.Rows.InsertAt(Dr, RowPos)
                Dgv_Insert_Empty_Row = RowPos
            End If
        Next
        
        DGV.DataSource = Dt
        ' Renumbering writes to the DataTable, so the bound grid shows 1..n including the new
        ' rows.
        If Check_DGV_ColName_Exist_Flag(DGV, "序号") = True Then
            '重排顺序号
            For i = 0 To Dt.Rows.Count - 1
                Dt.Rows(i).Item("序号") = i + 1
            Next
        End If
    End Function
    ''' <summary>
    ''' 删除所有空行
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <param name="Empty_Val_Col_Name">检测空的列</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Dgv_Del_ALL_Empty_Row(ByRef DGV As DataGridView, ByVal Empty_Val_Col_Name As String, ByVal Prompt_Flag As Boolean) As Boolean
        ' A No answer returns False before any row is touched.
        If Prompt_Flag = True Then
            If MessageBox.Show("您确认要所有空行吗？", "删除提示", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If
        Try
            ' The grid is disabled during removal and re-enabled on both the success path and the
            ' error path.
            DGV.Enabled = False
            ' Removing from the end keeps the indices of rows not yet visited unchanged.
            For i = DGV.Rows.Count - 1 To 0 Step -1
                If DGV.Rows(i).Cells(Empty_Val_Col_Name).Value.ToString = "" Then
                    DGV.Rows.RemoveAt(i)
                End If
            Next
            DGV.Enabled = True
            Dgv_XH_rewrite(DGV)
            Return True
        Catch ex As Exception
            DGV.Enabled = True
            MessageBox.Show("删除所有空行失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like the grid version but on the DataTable. RemoveAt takes rows out of the collection
    ''' rather than marking them deleted.
    ''' </summary>
    Public Function Datatable_Del_ALL_Empty_Row(ByRef DT As DataTable, ByVal Empty_Val_Col_Name As String, ByVal Prompt_Flag As Boolean) As Boolean
        If Prompt_Flag = True Then
            If MessageBox.Show("您确认要所有空行吗？", "删除提示", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If
        Try
            For i = DT.Rows.Count - 1 To 0 Step -1
                If DT.Rows(i).Item(Empty_Val_Col_Name).ToString = "" Then
                    DT.Rows.RemoveAt(i)
                End If
            Next
            Call Datatable_XH_rewrite(DT)
            Return True
        Catch ex As Exception
            MessageBox.Show("删除所有空行失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 删除选中行
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Dgv_Del_Select_Row(ByRef DGV As DataGridView) As Boolean
        ' Confirmation comes first. Declining returns False with nothing removed.
        If MessageBox.Show("您确认要删除产品吗？", "删除提示", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
            Return False
        End If
        Try
            Dim DeleteOK As Boolean = False

            ' All fully selected rows are removed, going backwards so the removals don't shift
            ' indices still to be checked.
            For i = DGV.Rows.Count - 1 To 0 Step -1
                If DGV.Rows(i).Selected Then
                    DGV.Rows.RemoveAt(i)
                    DeleteOK = True
                End If
            Next

            ' When no whole row is selected, the current row is deleted instead.
            If DeleteOK = False Then
                If Not DGV.CurrentRow Is Nothing Then
                    DGV.Rows.Remove(DGV.CurrentRow)
                    DeleteOK = True
                End If
            End If

            If DeleteOK = True Then
                Call Dgv_XH_rewrite(DGV)
                Return True
            Else
                ' Reached only when there was neither a selected row nor a current row.
                MsgBox("您还没有选中商品，请点击表格选择商品")
                Return False

            End If
            
        Catch ex As Exception
            MessageBox.Show("删除选中行失败!" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Removes only empty rows at or above the last filled row, so trailing empty rows stay for new
    ''' input. Example: rows filled, empty, filled, empty, empty give RowNum_End=2, and only row 1
    ''' is removed.
    ''' </summary>
    Public Function Dgv_Del_Cp_Bettwen_Empty_Row(ByRef DGV As DataGridView, ByVal Empty_Val_Col_Name As String) As Boolean
        If MessageBox.Show("您确认要删除产品间的空行吗？", "删除提示", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
            Return False
        End If
        Try
            '找到最后行有内容的行
            Dim RowNum_End As Integer = -1
            For i = DGV.Rows.Count - 1 To 0 Step -1
                If DGV.Rows(i).Cells(Empty_Val_Col_Name).Value.ToString <> "" Then
                    RowNum_End = i
                    Exit For
                End If
            Next
            ' If no row has content, the method returns False with nothing removed and the grid
            ' still enabled.
            If RowNum_End = -1 Then
                Return False
            End If
            '循环到产品内容行删除空行
            DGV.Enabled = False
            For i = RowNum_End To 0 Step -1
                If DGV.Rows(i).Cells(Empty_Val_Col_Name).Value.ToString = "" Then
                    DGV.Rows.RemoveAt(i)
                End If
            Next
            DGV.Enabled = True
            Call Dgv_XH_rewrite(DGV)
            Return True
        Catch ex As Exception
            DGV.Enabled = True
            MessageBox.Show("删除产品间的空行失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 设置可输入列背景颜色
    ''' </summary>
    ''' <param name="Dgv"></param>
    ''' <remarks></remarks>
    Public Sub Dgv_Set_Allow_Edit_Col_BackColor(ByRef Dgv As DataGridView)
        ' Editable columns get a Wheat background. Read-only columns keep whatever colour they
        ' already had.
        For i = 0 To Dgv.Columns.Count - 1
            If Dgv.Columns(i).ReadOnly = False Then
                Dgv.Columns(i).DefaultCellStyle.BackColor = Color.Wheat
            End If

        Next
    End Sub
    ''' <summary>
    ''' 指定行上移
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <remarks></remarks>
    Public Function Dgv_Row_Move_Up(ByRef DGV As DataGridView) As Boolean
        Try
            Dim SelectedRowIndex As Integer = -1

            If DGV.SelectedRows() Is Nothing Then
                If DGV.CurrentRow Is Nothing Then
                    MessageBox.Show("请先选择表格中要上移的行!")
                    Return False
                End If
                SelectedRowIndex = DGV.CurrentRow.Index
            Else
                ' SelectedRows(0) throws when no whole row is selected, for example when only a
                ' cell is selected, so the index falls back to the current row.
                Try
                    SelectedRowIndex = DGV.SelectedRows(0).Index
                Catch ex As Exception
                    SelectedRowIndex = DGV.CurrentRow.Index
                End Try

            End If
            ' Row 0 cannot move up, so a message is shown and False returned.
            If SelectedRowIndex = 0 Then
                MessageBox.Show("已经到最顶行！")
                Return False
            End If
            '创建一个空行以将后面的行中的所有单元格拷贝到这个空行中
            Dim dt As New DataTable
            Dim dr As DataRow
            dt = CType(DGV.DataSource, DataTable)
            ' Every column value is copied into a fresh row. The original is removed and the copy
            ' is inserted one position higher. Example: index 3 is removed and its copy goes to
            ' index 2.
            Dim bArr(dt.Columns.Count - 1) As Object
            For m As Integer = 0 To dt.Columns.Count - 1
                bArr(m) = dt.Rows((SelectedRowIndex))(m)
            Next
            dr = dt.NewRow
            For n = 0 To dt.Columns.Count - 1
                dr.Item(n) = bArr(n)
            Next
            '删除这一行，并且将这个行插入到这一行的上一行
            dt.Rows.RemoveAt(SelectedRowIndex)
            dt.Rows.InsertAt(dr, SelectedRowIndex - 1)
            DGV.DataSource = dt
            '设置状态，选中状态，定位焦点
            DGV.ClearSelection()
            ' Focus and selection follow the moved row into column 0 of its new index, and the
            ' rows are then renumbered.
            DGV.CurrentCell = DGV.Rows((SelectedRowIndex - 1)).Cells(0)
            DGV.Rows(SelectedRowIndex - 1).Selected = True
            '序号重新排排列
            Dgv_XH_rewrite(DGV)
            Return True
        Catch ex As Exception
            MessageBox.Show("表格的行上移失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 指定行下移
    ''' </summary>
    ''' <param name="DGV"></param>
    ''' <remarks></remarks>
    Public Function Dgv_Row_Move_Down(ByRef DGV As DataGridView) As Boolean
        Try
            Dim SelectedRowIndex As Integer = -1
            If DGV.SelectedRows() Is Nothing Then
                If DGV.CurrentRow Is Nothing Then
                    MessageBox.Show("请先选择表格中要上移的行!")
                    Return False
                End If
                SelectedRowIndex = DGV.CurrentRow.Index
            Else
                Try
                    SelectedRowIndex = DGV.SelectedRows(0).Index
                Catch ex As Exception
                    SelectedRowIndex = DGV.CurrentRow.Index
                End Try

            End If
            ' The last row, at index RowCount-1, cannot move down.
            If SelectedRowIndex = DGV.RowCount - 1 Then
                MessageBox.Show("已经到最末尾行！")
                Return False
            End If

            '创建一个空行以将后面的行中的所有单元格拷贝到这个空行中
            Dim dt As New DataTable
            Dim dr As DataRow
            dt = CType(DGV.DataSource, DataTable)
            Dim bArr(dt.Columns.Count - 1) As Object
            For m As Integer = 0 To dt.Columns.Count - 1
                bArr(m) = dt.Rows((SelectedRowIndex))(m)
            Next
            dr = dt.NewRow
            For n = 0 To dt.Columns.Count - 1
                dr.Item(n) = bArr(n)
            Next
            '删除这一行，并且将这个行插入到这一行的下一行
            dt.Rows.RemoveAt(SelectedRowIndex)
            ' The original is removed first, so inserting at SelectedRowIndex+1 places the copy
            ' just below its old neighbour. Example: index 1 moves to 2.
            dt.Rows.InsertAt(dr, SelectedRowIndex + 1)
            DGV.DataSource = dt
            '设置状态，选中状态，定位焦点
            DGV.ClearSelection()
            DGV.CurrentCell = DGV.Rows((SelectedRowIndex + 1)).Cells(0)
            DGV.Rows(SelectedRowIndex + 1).Selected = True
            '序号重新排排列
            Dgv_XH_rewrite(DGV)
            Return True
        Catch ex As Exception
            MessageBox.Show("表格的行下移失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 指定表格重新排序
    ''' </summary>
    ''' <param name="Dt"></param>
    ''' <remarks></remarks>
    Private Sub Datatable_XH_rewrite(ByRef Dt As DataTable)
        ' Renumbers only when a "序号" column exists, and writes the values 1..n in current row
        ' order.
        For i = 0 To Dt.Columns.Count - 1
            If Dt.Columns(i).ColumnName = "序号" Then
                For j = 0 To Dt.Rows.Count - 1
                    Dt.Rows(j).Item("序号") = j + 1
                Next
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same renumbering, but done through the grid cells so that it also covers grid rows.
    ''' </summary>
    Private Sub Dgv_XH_rewrite(ByRef Dgv As DataGridView)
        For i = 0 To Dgv.Columns.Count - 1
            If Dgv.Columns(i).Name.ToString = "序号" Then
                For j = 0 To Dgv.Rows.Count - 1
                    Dgv.Rows(j).Cells("序号").Value = j + 1
                Next
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' 检测是否有录入
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Dgv_Have_Input_Flag(ByRef Dgv As DataGridView, ByVal ColName As String) As Boolean
        ' Returns True if any row has a non-empty value in ColName. A Nothing data source gives
        ' False, and so does any caught exception, after a message is shown.
        Try
            If Dgv.DataSource Is Nothing Then
                Return False
            End If

            Dgv_Have_Input_Flag = False
            ' The loop keeps checking every row even after a filled one is found. The result is
            ' the same either way.
            For i = 0 To Dgv.Rows.Count - 1
                If Dgv.Rows(i).Cells(ColName).Value.ToString <> "" Then
                    Dgv_Have_Input_Flag = True
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("检测表格是否有录入失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
#End Region

End Class
