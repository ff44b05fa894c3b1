' Stand-in for the FastReport report renderer (not served by any registry): only the members the
' program calls. A template (.frx) is read as plain XML (<Report><ReportPage PaperWidth=… />);
' the data the program registers is what is shown (Show: a preview form with one grid a table),
' printed (Print: a text file, one tab-separated block a table, in the folder "printout" beside
' the program) or exported (Excel2007Export: an .xlsx workbook through NPOI, one sheet a table).
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Xml.Linq

Namespace Global.FastReport

    Public Class Report
        Inherits System.ComponentModel.Component
        Private ReadOnly _tables As New List(Of DataTable)
        Private Shared _printCount As Integer

        ''' <summary>The template file last loaded.</summary>
        Public Property FileName As String = ""
        Public ReadOnly Property PrintSettings As New PrintSettings
        Public ReadOnly Property Pages As New List(Of ReportPage)
        Friend ReadOnly Property Tables As List(Of DataTable)
            Get
                Return _tables
            End Get
        End Property

        ''' <summary>Reads the template: its ReportPage elements give the pages (one A4 page if none).</summary>
        Public Sub Load(ByVal fileName As String)
            Dim doc As XDocument = XDocument.Load(fileName)
            Me.FileName = fileName
            Pages.Clear()
            For Each el As XElement In doc.Root.Elements("ReportPage")
                Pages.Add(New ReportPage(el))
            Next
            If Pages.Count = 0 Then Pages.Add(New ReportPage)
        End Sub

        ''' <summary>Keeps the tables of ds; the templates bind to them by TableName.</summary>
        Public Sub RegisterData(ByVal ds As DataSet)
            For Each dt As DataTable In ds.Tables
                _tables.Add(dt)
            Next
        End Sub

        ''' <summary>Checks that a template is loaded; the pages are made by Show, Print and Export.</summary>
        Public Sub Prepare()
            If Pages.Count = 0 Then Throw New InvalidOperationException("没有载入打印格式文件")
        End Sub

        Public Sub Show()
            Show(False)
        End Sub

        ''' <summary>The preview window; modal waits until it is closed.</summary>
        Public Sub Show(ByVal modal As Boolean)
            Prepare()
            Dim frm As New PreviewForm(Me)
            If modal Then frm.ShowDialog() Else frm.Show()
        End Sub

        ''' <summary>The template editor: the template's text, saved back to its file.</summary>
        Public Sub Design()
            Using frm As New DesignForm(Me)
                frm.ShowDialog()
            End Using
        End Sub

        ''' <summary>Writes the registered data to a new file in the folder printout beside the program.</summary>
        Public Sub Print()
            Prepare()
            Dim dir As String = Path.Combine(System.Windows.Forms.Application.StartupPath, "printout")
            Directory.CreateDirectory(dir)
            _printCount += 1
            Dim file As String = Path.Combine(dir, Now.ToString("yyyyMMdd_HHmmss_") & _printCount.ToString("0000") & "_" &
                                               Path.GetFileNameWithoutExtension(FileName) & ".txt")
            IO.File.WriteAllText(file, ToText(), Encoding.UTF8)
        End Sub

        ''' <summary>The printed text: template, printer, copies, page, then each table's columns and rows.</summary>
        Friend Function ToText() As String
            Dim sb As New StringBuilder
            Dim pg As ReportPage = Pages(0)
            sb.AppendLine("打印格式" & vbTab & Path.GetFileName(FileName))
            sb.AppendLine("打印机" & vbTab & PrintSettings.Printer)
            sb.AppendLine("份数" & vbTab & PrintSettings.Copies)
            sb.AppendLine("纸张" & vbTab & pg.PaperWidth & "x" & pg.PaperHeight & IIf(pg.Landscape, " 横向", ""))
            For Each dt As DataTable In _tables
                sb.AppendLine()
                sb.AppendLine("[" & dt.TableName & "]")
                Dim names As New List(Of String)
                For Each col As DataColumn In dt.Columns
                    names.Add(col.ColumnName)
                Next
                sb.AppendLine(String.Join(vbTab, names))
                For Each row As DataRow In dt.Rows
                    Dim cells As New List(Of String)
                    For Each v As Object In row.ItemArray
                        cells.Add(Convert.ToString(v).Replace(vbCr, "").Replace(vbLf, " ").Replace(vbTab, " "))
                    Next
                    sb.AppendLine(String.Join(vbTab, cells))
                Next
            Next
            Return sb.ToString()
        End Function

        Public Sub Export(ByVal export As Global.FastReport.Export.ExportBase, ByVal fileName As String)
            Prepare()
            export.Export(Me, fileName)
        End Sub
    End Class

    Public Class PrintSettings
        ''' <summary>A print dialog before printing; the stand-in prints without one.</summary>
        Public Property ShowDialog As Boolean = True
        Public Property Printer As String = ""
        Public Property Copies As Integer = 1
    End Class

    ''' <summary>A page of the template; sizes and margins in millimetres.</summary>
    Public Class ReportPage
        Public Property PaperWidth As Single = 210
        Public Property PaperHeight As Single = 297
        Public Property Landscape As Boolean
        Public Property TopMargin As Single = 10
        Public Property BottomMargin As Single = 10
        Public Property LeftMargin As Single = 10
        Public Property RightMargin As Single = 10

        Public Sub New()
        End Sub

        Friend Sub New(ByVal el As XElement)
            If el.Attribute("PaperWidth") IsNot Nothing Then PaperWidth = CSng(Val(el.Attribute("PaperWidth").Value))
            If el.Attribute("PaperHeight") IsNot Nothing Then PaperHeight = CSng(Val(el.Attribute("PaperHeight").Value))
            If el.Attribute("Landscape") IsNot Nothing Then Landscape = CBool(el.Attribute("Landscape").Value)
        End Sub
    End Class

    Public Class EnvironmentSettings
        Public ReadOnly Property ReportSettings As New ReportSettings
    End Class

    Public Class ReportSettings
        ''' <summary>A progress window while printing; the stand-in shows none.</summary>
        Public Property ShowProgress As Boolean = True
    End Class

End Namespace

Namespace Global.FastReport.Utils

    Public NotInheritable Class Res
        ''' <summary>The language file the program asked for; the stand-in's own texts are Chinese already.</summary>
        Public Shared Property LocaleFile As String = ""

        Public Shared Sub LoadLocale(ByVal fileName As String)
            LocaleFile = fileName
        End Sub
    End Class

End Namespace
