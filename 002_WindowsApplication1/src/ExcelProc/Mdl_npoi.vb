' Copies data between a DataTable and Excel files through NPOI, in both directions. Export builds
' a single-sheet .xls in memory: a header row of column names, then one row per DataRow. Only
' after the workbook is serialized is the target file written. Import loads the first sheet of an
' .xls or .xlsx into a DataTable whose values are all strings. Both functions show a file dialog
' when no name is given, and they report errors in a message box instead of throwing.
Option Compare Text

Imports NPOI.HSSF.UserModel
Imports System.IO
Imports WindowsApplication1.MyProg

Namespace ExcelProc
Module Mdl_npoi

    ''' <summary>
    ''' 将DataTable的数据导入到excel(一个sheet中)
    ''' </summary>
    ''' <param name="SourceTable">数据源</param>
    ''' <param name="FN">要写入的excel文件,若不提供则弹出文件名选择窗口</param>
    ''' <returns>写入的文件名,失败时为空</returns>
    Public Function ReadDataTableToExcel(ByRef SourceTable As DataTable, Optional ByVal FN As String = "") As String
        Try
            If FN = "" Then
                Dim SFD As New SaveFileDialog
                SFD.Filter = "xls文件|*.xls"
                ' Cancelling the dialog returns an empty string, which is the same result the
                ' caller gets on failure.
                If SFD.ShowDialog <> DialogResult.OK Then Return ""
                FN = SFD.FileName
            End If

            Dim workbook = New NPOI.HSSF.UserModel.HSSFWorkbook
            Dim ms As New System.IO.MemoryStream

            Dim sheet As HSSFSheet = workbook.CreateSheet()
            ' Row 0 holds the column names, so data rows start at index 1. Cells are placed by
            ' column Ordinal, which keeps each value under its header.
            Dim rowHead As HSSFRow = sheet.CreateRow(0)  '创建第一行作为单据的标题行

            For Each col As DataColumn In SourceTable.Columns
                rowHead.CreateCell(col.Ordinal).SetCellValue(col.ColumnName)
            Next

            Dim rowIdx As Integer = 1
            For Each dr As DataRow In SourceTable.Rows
                Dim row As HSSFRow = sheet.CreateRow(rowIdx)
                For Each col As DataColumn In SourceTable.Columns
                    Dim Cell = row.CreateCell(col.Ordinal)
                    Dim FldN As String = col.ColumnName
                    ' A cell is written as a number only when its column name contains one of
                    ' these substrings and the value also passes IsNumeric. For example, column
                    ' "单价" with value "12.5" becomes numeric. Column "名称" with value "12", or "单价"
                    ' with value "abc", is written as text.
                    If (FldN.IndexOf("数") >= 0 Or FldN.IndexOf("额") >= 0 Or FldN.IndexOf("款") >= 0 Or FldN.IndexOf("库存") >= 0 _
                        Or FldN.IndexOf("需求") >= 0 Or FldN.IndexOf("报损") >= 0 Or FldN.IndexOf("价") >= 0 Or FldN.IndexOf("率") >= 0 _
                        Or FldN.IndexOf("折扣") >= 0 Or FldN.IndexOf("重量") >= 0 Or FldN.IndexOf("换算") >= 0 Or FldN.IndexOf("计") >= 0 _
                        Or FldN.IndexOf("序号") >= 0 Or FldN.IndexOf("利润") >= 0 Or FldN.IndexOf("积分") >= 0 Or FldN.IndexOf("去零") >= 0 _
                        Or FldN.IndexOf("洋") >= 0 _
                        ) AndAlso IsNumeric(dr(col).ToString) Then
                        Cell.SetCellValue(OC_DbFiledVal_Ret_DecimalVal(dr(col).ToString))
                    Else
                        Cell.SetCellValue(dr(col).ToString)
                    End If
                Next
                rowIdx += 1
            Next
            ' The whole workbook is serialized to the MemoryStream before the target file is
            ' touched. An error while building the sheet therefore goes to the Catch without
            ' changing the file.
            workbook.Write(ms)
            ms.Flush()
            ms.Position = 0

            sheet = Nothing
            rowHead = Nothing
            workbook = Nothing

            Dim bytes As Byte() = ms.ToArray()
            ' FileMode.Create truncates any existing file as soon as it is opened, after the
            ' sheet is built.
            Dim FS As New FileStream(FN, FileMode.Create, FileAccess.Write)
            Try
                FS.Write(bytes, 0, bytes.Length)
                FS.Flush()
            Finally
                FS.Close()
            End Try
            FS = Nothing
            Return FN
        Catch ex As Exception
            MessageBox.Show("导出生成xls文件失败！" & vbCrLf & ex.Message)
            Return ""
        End Try

    End Function

    Public Function ReadExcelToDatatable(Optional ByVal XlsFN As String = "") As DataTable
        Try
            If XlsFN = "" Then
                Dim OFD As New OpenFileDialog
                OFD.Filter = "Excel文件|*.xls;*.xlsx"
                ' Returns Nothing without a message when the dialog is cancelled.
                If OFD.ShowDialog <> DialogResult.OK Then Return Nothing
                XlsFN = OFD.FileName
            End If
            Dim fs As New FileStream(XlsFN, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim ext As String = Path.GetExtension(XlsFN)

            Dim workbook As NPOI.SS.UserModel.IWorkbook
            Try
            Select Case ext.ToUpper
                Case ".xls".ToUpper
                    ' The workbook reads the whole stream in its constructor, so the Finally below
                    ' can close the file right away.
                    workbook = New NPOI.HSSF.UserModel.HSSFWorkbook(fs) '2003
                Case ".xlsx".ToUpper
                    workbook = New NPOI.XSSF.UserModel.XSSFWorkbook(fs) '2007
                Case Else
                    fs.Close()
                    ' Any extension other than .xls or .xlsx returns Nothing and shows no message.
                    Return Nothing
            End Select
            Finally
                fs.Close()
            End Try

            ' Only the first sheet is read.
            Dim sheet As NPOI.SS.UserModel.ISheet = workbook.GetSheetAt(0)
            Dim table As New DataTable
            Dim headerRow As NPOI.SS.UserModel.IRow = sheet.GetRow(0)
            ' LastCellNum is one past the last cell index, which is why both loops stop at
            ' cellCount - 1.
            Dim cellCount As Integer = headerRow.LastCellNum

            For i As Integer = headerRow.FirstCellNum To cellCount - 1
                ' A missing header cell gives an empty name, and DataTable then assigns a default
                ' name. Duplicate header texts make Add throw, which ends in the Catch.
                Dim column As New DataColumn(If(headerRow.GetCell(i) Is Nothing, "", headerRow.GetCell(i).ToString()))
                table.Columns.Add(column)
            Next

            Dim rowCount As Integer = sheet.LastRowNum
            For i As Integer = (sheet.FirstRowNum + 1) To sheet.LastRowNum
                Dim row As NPOI.SS.UserModel.IRow = sheet.GetRow(i)
                Dim dataRow As DataRow = table.NewRow()

                ' A missing sheet row still adds an empty DataRow, so the row count and order
                ' match the sheet.
                If Not IsNothing(row) Then
                    For r As Integer = headerRow.FirstCellNum To cellCount - 1
                        If Not IsNothing(row.GetCell(r)) Then
                            ' The index is shifted by FirstCellNum. If the header starts at column
                            ' 2, sheet cell 3 goes to table column 1.
                            dataRow(r - headerRow.FirstCellNum) = row.GetCell(r).ToString()
                        End If
                    Next
                End If

                table.Rows.Add(dataRow)
            Next
            workbook = Nothing
            sheet = Nothing
            Return table
        Catch ex As Exception
            MessageBox.Show("读取xls文件失败！" & vbCrLf & ex.Message)
            Return Nothing
        End Try

    End Function

End Module
End Namespace
