' Stand-in for the chart control of System.Windows.Forms.DataVisualization (a renderer). Mono's
' assembly of that name throws NotImplementedException from Chart.BeginInit, which the designer
' code of frmreport_jybb and frmchart calls, so neither window could be made. Only the members 002
' calls: the chart keeps its titles, areas and series, and paints each series' points plainly
' (columns, or a line for SeriesChartType.Line) with their axis labels; SaveImage writes that
' picture to a file. Like a chart control, it repaints when a series comes or goes, or a series'
' type or points change.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
        Column
    End Enum

    Public Enum ChartValueType
        [Single]
    End Enum

    Public Enum MarkerStyle
        Circle
    End Enum

    Public Enum ChartDashStyle
        Dot
        Solid
    End Enum

    Public Enum GradientStyle
        TopBottom
    End Enum

    Public Enum BorderSkinStyle
        Emboss
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection(Me)
        Public ReadOnly Property Titles As New Collection(Of Title)
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public Property BackGradientStyle As GradientStyle
        Public Property BackSecondaryColor As Color
        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineWidth As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Public Sub SaveImage(ByVal fileName As String, ByVal format As ImageFormat)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
                Using g = Graphics.FromImage(bmp)
                    Draw(g)
                End Using
                bmp.Save(fileName, format)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics)
        End Sub

        ''' <summary>
        ''' Only titles and the series' columns or lines are drawn here; chart areas, legends, axis
        ''' settings, grids, 3D style, markers, value labels and the border skin are kept but
        ''' ignored, which the real Chart renders.
        ''' </summary>
        Private Sub Draw(ByVal g As Graphics)
            g.Clear(BackColor)
            Dim top As Integer = 4
            For Each t In Titles
                g.DrawString(t.Text, If(t.Font, Font), Brushes.Black, 4, top)
                top += 20
            Next
            Dim bottom As Integer = Height - 20
            For Each s In Series
                If s.Points.Count = 0 Then Continue For
                ' Each series is scaled to its own largest absolute value, and negative values are
                ' drawn upward. The real Chart plots series of one area on a shared axis, with
                ' negatives below zero.
                Dim max As Double = Math.Max(1, s.Points.Max(Function(p) Math.Abs(p.YValue)))
                Dim stepX As Single = CSng(Math.Max(1, Width - 8) / s.Points.Count)
                Dim last As PointF = PointF.Empty
                For i = 0 To s.Points.Count - 1
                    Dim p = s.Points(i)
                    Dim x As Single = 4 + i * stepX
                    Dim h As Single = CSng(Math.Abs(p.YValue) / max * Math.Max(1, bottom - top))
                    Using b As New SolidBrush(s.Color)
                        If s.ChartType = SeriesChartType.Line Then
                            Dim pt As New PointF(x + stepX / 2, bottom - h)
                            If i > 0 Then g.DrawLine(New Pen(s.Color), last, pt)
                            last = pt
                        Else
                            g.FillRectangle(b, x + 1, bottom - h, Math.Max(1, stepX - 2), h)
                        End If
                    End Using
                    g.DrawString(p.AxisLabel, Font, Brushes.Black, x, bottom + 2)
                Next
            Next
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly Chart As Chart

        Friend Sub New(ByVal chart As Chart)
            Me.Chart = chart
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            item.Chart = Chart
            MyBase.InsertItem(index, item)
            Chart.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            Chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Chart.Invalidate()
        End Sub
    End Class

    Public Class BorderSkin
        Public Property SkinStyle As BorderSkinStyle
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class Title
        Friend Property Text As String
        Public Property Font As Font

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
        Public Property Interval As Double
        Public Property Title As String
        Public Property Minimum As Double
        Public Property Maximum As Double
    End Class

    Public Class Grid
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Inclination As Integer
        Public Property IsClustered As Boolean
        Public Property IsRightAngleAxes As Boolean
        Public Property Perspective As Integer
        Public Property Rotation As Integer
        Public Property WallWidth As Integer
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Friend Chart As Chart
        Private SeriesType As SeriesChartType = SeriesChartType.Column
        Public Property ChartType As SeriesChartType
            Get
                Return SeriesType
            End Get
            Set(ByVal value As SeriesChartType)
                SeriesType = value
                Chart?.Invalidate()
            End Set
        End Property
        Public Property XValueType As ChartValueType
        Public Property MarkerStyle As MarkerStyle
        Public Property MarkerSize As Integer
        Public Property IsValueShownAsLabel As Boolean
        Public Property IsVisibleInLegend As Boolean
        Public Property BorderWidth As Integer
        Public Property ShadowOffset As Integer
        Public Property Color As Color = Color.SteelBlue
        Public Property LegendText As String
        Public Property Font As Font
        Public Property LabelForeColor As Color
        Public ReadOnly Property Points As New DataPointCollection(Me)

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly Series As Series

        Friend Sub New(ByVal series As Series)
            Me.Series = series
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
            MyBase.InsertItem(index, item)
            Series.Chart?.Invalidate()
        End Sub

        Public Sub AddY(ByVal yValue As Double)
            Add(New DataPoint With {.YValue = yValue})
        End Sub
    End Class

    Public Class DataPoint
        ''' <summary>
        ''' Here a point has one Friend Y value, and AddY takes one Double and returns nothing; the
        ''' real DataPoint has a public YValues array, and the real AddY returns the new point's
        ''' index.
        ''' </summary>
        Friend Property YValue As Double
        Public Property AxisLabel As String
        Public Property Label As String
        Public Property IsValueShownAsLabel As Boolean
    End Class

End Namespace
