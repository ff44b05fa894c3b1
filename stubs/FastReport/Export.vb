' Stand-in for FastReport's exports (see Report.vb): Excel2007Export writes the registered data
' as an .xlsx workbook through NPOI, one sheet a table, the column names in the first row.
Imports System.IO
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace Global.FastReport.Export

    ''' <summary>
    ''' Excel2007Export writes each registered table as a plain sheet, with column names first and
    ''' numbers as numeric cells; FastReport's real export renders the prepared report's pages
    ''' instead.
    ''' </summary>
    Public MustInherit Class ExportBase
        Friend MustOverride Sub Export(ByVal report As Report, ByVal fileName As String)
    End Class

End Namespace

Namespace Global.FastReport.Export.OoXML

    Public Class Excel2007Export
        Inherits Global.FastReport.Export.ExportBase

        Friend Overrides Sub Export(ByVal report As Report, ByVal fileName As String)
            Dim book As New XSSFWorkbook()
            For Each dt As DataTable In report.Tables
                Dim sheet As ISheet = book.CreateSheet(dt.TableName)
                Dim head As IRow = sheet.CreateRow(0)
                For c As Integer = 0 To dt.Columns.Count - 1
                    head.CreateCell(c).SetCellValue(dt.Columns(c).ColumnName)
                Next
                For r As Integer = 0 To dt.Rows.Count - 1
                    Dim row As IRow = sheet.CreateRow(r + 1)
                    For c As Integer = 0 To dt.Columns.Count - 1
                        Dim v As Object = dt.Rows(r)(c)
                        If TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Integer Then
                            row.CreateCell(c).SetCellValue(Convert.ToDouble(v))
                        Else
                            row.CreateCell(c).SetCellValue(Convert.ToString(v))
                        End If
                    Next
                Next
            Next
            Using fs As New FileStream(fileName, FileMode.Create)
                book.Write(fs)
            End Using
        End Sub
    End Class

End Namespace
