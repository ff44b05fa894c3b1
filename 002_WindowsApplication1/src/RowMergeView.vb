Option Compare Text
Imports System.Collections.Generic
Imports System.Drawing
''' <summary>
''' A grid with two kinds of merging for the stock reports: a header spanning several columns
''' (AddSpanHeader), drawn above their own headers, and cells of the columns in MergeColumnNames
''' that repeat the value above them, drawn as one cell.
''' </summary>
Public Class RowMergeView
    Inherits DataGridView

    Private Structure SpanInfo
        Public Text As String
        Public Left As Integer
        Public Right As Integer
    End Structure
    Private SpanRows As New Dictionary(Of Integer, SpanInfo)
    Private _MergeColumnNames As New List(Of String)

    ''' <summary>Names of the columns whose equal neighbouring cells are drawn as one.</summary>
    Public Property MergeColumnNames() As List(Of String)
        Get
            Return _MergeColumnNames
        End Get
        Set(ByVal value As List(Of String))
            _MergeColumnNames = IIf(value Is Nothing, New List(Of String), value)
        End Set
    End Property

    Public Property MergeColumnHeaderBackColor() As Color = SystemColors.Control

    ''' <summary>Columns ColIndex .. ColIndex+ColCount-1 get one header above their own, reading Text.</summary>
    Public Sub AddSpanHeader(ByVal ColIndex As Integer, ByVal ColCount As Integer, ByVal Text As String)
        If ColCount < 2 Then Throw New Exception("行宽应大于等于2，合并1列无意义。")
        Dim Right As Integer = ColIndex + ColCount - 1
        For i As Integer = ColIndex To Right
            SpanRows(i) = New SpanInfo With {.Text = Text, .Left = ColIndex, .Right = Right}
        Next
        Me.Invalidate()
    End Sub

    Public Sub ClearSpanInfo()
        SpanRows.Clear()
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
        MyBase.OnCellPainting(e)
        If e.Handled Then Exit Sub
        If e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 AndAlso SpanRows.ContainsKey(e.ColumnIndex) Then
            Paint_Span_Header(e)
        ElseIf e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso _MergeColumnNames.Contains(Columns(e.ColumnIndex).Name) Then
            Paint_Merge_Cell(e)
        End If
    End Sub

    ''' <summary>
    ''' The lower half holds the column's own header; the upper half is filled with the span's
    ''' text, drawn across the span's whole width and clipped to this column.
    ''' </summary>
    Private Sub Paint_Span_Header(ByVal e As DataGridViewCellPaintingEventArgs)
        Dim Sp As SpanInfo = SpanRows(e.ColumnIndex)
        Dim Half As Integer = e.CellBounds.Height \ 2
        Dim Cell As Rectangle = e.CellBounds
        Using Back As New SolidBrush(MergeColumnHeaderBackColor), Fore As New SolidBrush(e.CellStyle.ForeColor), Grid As New Pen(GridColor)
            e.Graphics.FillRectangle(Back, Cell)
            Dim Lower As New Rectangle(Cell.Left, Cell.Top + Half, Cell.Width - 1, Cell.Height - Half - 1)
            e.Graphics.DrawRectangle(Grid, Lower)
            Dim Fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            e.Graphics.DrawString(Convert.ToString(e.Value), e.CellStyle.Font, Fore, New RectangleF(Lower.X, Lower.Y, Lower.Width, Lower.Height), Fmt)
            ' The span's rectangle runs from its first column's left edge to its last one's right.
            Dim L As Rectangle = GetCellDisplayRectangle(Sp.Left, -1, False)
            Dim R As Rectangle = GetCellDisplayRectangle(Sp.Right, -1, False)
            Dim X1 As Integer = IIf(L.Width > 0, L.Left, Cell.Left - Columns_Width(Sp.Left, e.ColumnIndex))
            Dim X2 As Integer = IIf(R.Width > 0, R.Right, Cell.Right + Columns_Width(e.ColumnIndex + 1, Sp.Right + 1))
            Dim Upper As New Rectangle(X1, Cell.Top, X2 - X1 - 1, Half)
            Dim Clip As Region = e.Graphics.Clip
            e.Graphics.SetClip(Cell)
            e.Graphics.DrawRectangle(Grid, Upper)
            e.Graphics.DrawString(Sp.Text, e.CellStyle.Font, Fore, New RectangleF(Upper.X, Upper.Y, Upper.Width, Upper.Height), Fmt)
            e.Graphics.Clip = Clip
        End Using
        e.Handled = True
    End Sub

    Private Function Columns_Width(ByVal FromCol As Integer, ByVal ToCol As Integer) As Integer
        Dim W As Integer = 0
        For i As Integer = FromCol To ToCol - 1
            If Columns(i).Visible Then W += Columns(i).Width
        Next
        Return W
    End Function

    ''' <summary>
    ''' A cell equal to the one above draws no text and no top border, so a run of equal values
    ''' reads as one cell holding the value once.
    ''' </summary>
    Private Sub Paint_Merge_Cell(ByVal e As DataGridViewCellPaintingEventArgs)
        Dim Same_Up As Boolean = e.RowIndex > 0 AndAlso Equals_Cell(e.RowIndex - 1, e.RowIndex, e.ColumnIndex)
        Dim Same_Down As Boolean = e.RowIndex < Rows.Count - 1 AndAlso Equals_Cell(e.RowIndex + 1, e.RowIndex, e.ColumnIndex)
        If Not Same_Up And Not Same_Down Then Exit Sub
        Dim Selected As Boolean = (e.State And DataGridViewElementStates.Selected) <> 0
        Using Back As New SolidBrush(IIf(Selected, e.CellStyle.SelectionBackColor, e.CellStyle.BackColor)), Grid As New Pen(GridColor)
            e.Graphics.FillRectangle(Back, e.CellBounds)
            e.Graphics.DrawLine(Grid, e.CellBounds.Right - 1, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
            If Not Same_Down Then e.Graphics.DrawLine(Grid, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
        End Using
        If Not Same_Up Then
            Using Fore As New SolidBrush(IIf(Selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor))
                e.Graphics.DrawString(Convert.ToString(e.FormattedValue), e.CellStyle.Font, Fore, e.CellBounds.X + 2, e.CellBounds.Y + 4)
            End Using
        End If
        e.Handled = True
    End Sub

    Private Function Equals_Cell(ByVal Row1 As Integer, ByVal Row2 As Integer, ByVal Col As Integer) As Boolean
        Return Convert.ToString(Rows(Row1).Cells(Col).Value) = Convert.ToString(Rows(Row2).Cells(Col).Value)
    End Function

    ' The spanning headers are drawn per column, so a scroll or a width change redraws them all.
    Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
        MyBase.OnScroll(e)
        If SpanRows.Count > 0 Then Invalidate(New Rectangle(0, 0, Width, ColumnHeadersHeight))
    End Sub

    Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
        MyBase.OnColumnWidthChanged(e)
        If SpanRows.Count > 0 Then Invalidate(New Rectangle(0, 0, Width, ColumnHeadersHeight))
    End Sub
End Class
