' Part of the database stand-in (stubs/Data/OleDb.vb) for the ACE provider's Excel workbooks, in
' its own folder because only 002 references NPOI: the workbook is read through NPOI and each sheet
' becomes a table named as ACE names it ("Sheet1$"), the first row giving the column names.
Imports System.Collections.Generic
Imports Mono.Data.Sqlite
Imports NPOI.SS.UserModel

Namespace Global.System.Data.OleDb

    Partial Public NotInheritable Class OleDbConnection

        ''' <summary>
        ''' Copies each sheet of the workbook into a SQLite table named after the sheet plus "$",
        ''' with column names from its first row (blank or repeated ones become F and the position),
        ''' each column typed by CellValue's results over all its rows, and mixed kinds falling back
        ''' to TEXT.
        ''' </summary>
        Private Sub LoadWorkbook(ByVal file As String, ByVal db As SqliteConnection, ByRef loaded As Boolean)
            Dim book As IWorkbook
            Using stream As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                book = WorkbookFactory.Create(stream)
            End Using
            For s = 0 To book.NumberOfSheets - 1
                Dim sheet = book.GetSheetAt(s)
                Dim header = sheet.GetRow(sheet.FirstRowNum)
                Dim width = If(header Is Nothing, 1, Math.Max(1, CInt(header.LastCellNum)))
                Dim names As New List(Of String)
                For c = 0 To width - 1
                    Dim text = If(header Is Nothing, Nothing, header.GetCell(c)?.ToString())
                    names.Add(If(String.IsNullOrEmpty(text) OrElse names.Contains(text), "F" & (c + 1), text))
                Next
                Dim rows As New List(Of Object())
                Dim kinds(width - 1) As String
                For r = sheet.FirstRowNum + 1 To sheet.LastRowNum
                    Dim row = sheet.GetRow(r)
                    If row Is Nothing Then Continue For
                    Dim values(width - 1) As Object
                    For c = 0 To width - 1
                        values(c) = CellValue(row.GetCell(c))
                        If TypeOf values(c) Is DBNull Then Continue For
                        Dim kind = If(TypeOf values(c) Is Double, "DOUBLE", If(TypeOf values(c) Is Date, "DATETIME", "TEXT"))
                        kinds(c) = If(kinds(c) Is Nothing OrElse kinds(c) = kind, kind, "TEXT")
                    Next
                    rows.Add(values)
                Next
                Dim columns As New List(Of String)
                Dim markers As New List(Of String)
                For c = 0 To width - 1
                    columns.Add("[" & names(c) & "] " & If(kinds(c), "TEXT") & If(kinds(c) = "DOUBLE" OrElse kinds(c) = "DATETIME", "", " COLLATE NOCASE"))
                    markers.Add("@c" & c)
                Next
                Dim table = "[" & sheet.SheetName.Replace("]", "") & "$]"
                SqlDialect.Run(db, "CREATE TABLE " & table & " (" & String.Join(", ", columns) & ")")
                Using cmd = db.CreateCommand()
                    cmd.CommandText = "INSERT INTO " & table & " VALUES (" & String.Join(", ", markers) & ")"
                    For Each values In rows
                        cmd.Parameters.Clear()
                        For c = 0 To width - 1
                            Dim v = values(c)
                            If TypeOf v Is Date Then v = CDate(v).ToString(SqlDialect.DateFormat)
                            If kinds(c) = "TEXT" AndAlso TypeOf v Is Double Then v = CDbl(v).ToString(Globalization.CultureInfo.InvariantCulture)
                            cmd.Parameters.Add(New SqliteParameter("@c" & c, v))
                        Next
                        cmd.ExecuteNonQuery()
                    Next
                End Using
            Next
            loaded = True
        End Sub

        Private Shared Function CellValue(ByVal cell As ICell) As Object
            If cell Is Nothing Then Return DBNull.Value
            Dim type = If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
            Select Case type
                Case CellType.Numeric
                    If DateUtil.IsCellDateFormatted(cell) Then Return cell.DateCellValue
                    Return cell.NumericCellValue
                Case CellType.String
                    Return If(cell.StringCellValue = "", CObj(DBNull.Value), cell.StringCellValue)
                Case CellType.Boolean
                    ' Booleans come back as the text TRUE or FALSE here, whereas the ACE provider
                    ' returns Boolean values.
                    Return If(cell.BooleanCellValue, "TRUE", "FALSE")
                Case Else
                    Return DBNull.Value
            End Select
        End Function
    End Class

End Namespace
