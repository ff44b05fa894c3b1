' Lets the user choose which columns and rows of a source DataGridView to output, then prints,
' previews, designs or exports them. The constructor builds the column list in display order, with
' per-grid print flags read from 表格不打印项, fills the printer list and loads saved page settings from
' 表格打印参数. Each output handler calls Prn. Prn first saves those settings, then has
' DGVPRN_GetVal_From_DGV use GetPrnRow to copy the chosen rows and columns into DGVPRN. From
' DGVPRN the data goes to a tab-separated file, an NPOI export, or a DataSet registered with a
' FastReport template. Option Compare Text makes the string comparisons here, such as mode names
' and setting keys, case-insensitive.
Option Compare Text
Imports FastReport
Imports System.IO
Imports System.Text
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FastReport.Export.OoXML
Imports WindowsApplication1.MyProg

Public Class frmprndgv
    ''' <summary>
    ''' Source grid passed to the constructor. Its DataSource is later read as a DataTable to get
    ''' column types, so it must be bound to one.
    ''' </summary>
    Dim SOUDGV As DataGridView
    ''' <summary>
    ''' Key under which column print flags are loaded and saved. When it is empty, every column
    ''' starts ticked and Save_DGVPRNCOL writes nothing.
    ''' </summary>
    Dim Dgv_Name As String = ""
    ''' <summary>
    ''' Holds 1-based grid row numbers from slot 1 up to slot PrnRowNum. Slot 0 is never filled, and
    ''' the array can be longer than PrnRowNum.
    ''' </summary>
    Private PrnRow() As Integer
    Private PrnRowNum As Integer = -1

    ''' <summary>
    ''' Fills PrnRow and PrnRowNum from either the start/end spinners or the free-text list in
    ''' txtrow. It returns False after showing a message on bad input, and returns False silently
    ''' when the text is empty.
    ''' </summary>
    Private Function GetPrnRow() As Boolean
        Dim i As Integer, j As Long, strrow As String
        Dim strrowary() As String
        ' Allocates Rows.Count+1 slots, which is enough for a full 1..Count range. The text branch
        ' grows the array further when duplicates or repeats push it past this size.
        ReDim PrnRow(SOUDGV.Rows.Count)
        If optrowfromto.Checked = True Then
            '判断范围是否正确
            If nudrow_end.Value < nudrow_start.Value Then
                MessageBox.Show("行范围值输入错误！")
                Return False
            End If
            i = 0
            ' With start 3 and end 5, PrnRow(1..3) becomes 3, 4, 5 and PrnRowNum is 3.
            For j = Convert.ToInt32(nudrow_start.Value) To Convert.ToInt32(nudrow_end.Value)
                i = i + 1
                PrnRow(i) = j
            Next
            PrnRowNum = Convert.ToInt32((nudrow_end.Value - nudrow_start.Value) + 1)
            Return True
        Else
            strrow = txtrow.Text
            If strrow = "" Then Return False
            ' Full-width commas are accepted as separators. For example, "1，3-5" becomes "1,3-5"
            ' and yields rows 1, 3, 4, 5.
            strrow = strrow.Replace("，", ",").Trim()
            strrowary = strrow.Split(",")
            PrnRowNum = 0 ' 行数
            For j = 0 To strrowary.GetUpperBound(0)
                Dim ss() As String = strrowary(j).Split("-")
                ' Exactly one hyphen means a range. More than one hyphen falls to the single-value
                ' branch, where IsNumeric rejects it.
                If ss.GetUpperBound(0) = 1 Then
                    If Not IsNumeric(ss(0)) Or Not IsNumeric(ss(1)) Then '录入不对
                        MessageBox.Show("打印行范围录入有误:" & strrowary(j) & vbCr & " 要求是数字")
                        Return False
                    Else
                        Dim strrow_start As Integer = ss(0)
                        Dim strrow_end As Integer = ss(1)
                        ' A reversed range such as "5-3" runs zero times and adds no rows, without
                        ' a message. Each value inside a range is checked against
                        ' 1..nudrow_end.Maximum, the grid's row count.
                        For i = strrow_start To strrow_end
                            If i <= 0 Then
                                MessageBox.Show("打印范围录入有误:" & strrowary(j) & vbCr & "不能小于等于0")
                                Return False
                            End If
                            If i > nudrow_end.Maximum Then
                                MessageBox.Show("打印范围录入有误:" & strrowary(j) & vbCr & "不能超过表格的总行数(" & nudrow_end.Maximum & ")")
                                Return False
                            End If
                            PrnRowNum = PrnRowNum + 1
                            ' Duplicates are kept. Each entry adds a slot, so "2,2" prints row 2
                            ' twice.
                            If PrnRowNum > PrnRow.GetUpperBound(0) Then ReDim Preserve PrnRow(PrnRowNum)
                            PrnRow(PrnRowNum) = i
                        Next
                    End If
                Else
                    If Not IsNumeric(strrowary(j)) Then
                        MessageBox.Show("打印行范围录入有误:" & strrowary(j) & vbCr & " 要求是数字")
                        Return False
                    ElseIf CInt(strrowary(j)) <= 0 Then
                        MessageBox.Show("打印行范围录入有误:" & strrowary(j) & vbCr & "不能小于等于0")
                        Return False
                    ElseIf CInt(strrowary(j)) > nudrow_end.Maximum Then
                        MessageBox.Show("打印行范围录入有误:" & strrowary(j) & vbCr & "不能超过表格的总行数(" & nudrow_end.Maximum & ")")
                        Return False
                    Else
                        PrnRowNum = PrnRowNum + 1
                        If PrnRowNum > PrnRow.GetUpperBound(0) Then ReDim Preserve PrnRow(PrnRowNum)
                        PrnRow(PrnRowNum) = strrowary(j)
                    End If
                End If
            Next
            ' Writes the 0-based grid indices of the selected rows to the console.
            For j = 1 To PrnRowNum
                Console.WriteLine("a:" & (PrnRow(j) - 1).ToString())
            Next
            Return True
        End If
    End Function

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. Dgv_Name must be set before
    ''' Load_DGVPRNCOL, which uses it to look up the print flags.
    ''' </summary>
    Public Sub New(ByVal _DGV As DataGridView, ByVal _Dgv_Name As String, ByVal _MainTitle As String, ByVal _SecondTitle As String)
        InitializeComponent()
        SOUDGV = _DGV

        optrowfromto.Checked = True
        nudrow_start.Value = 1
        ' The spinner maximums are the grid row count. GetPrnRow reuses nudrow_end.Maximum as the
        ' upper limit for typed row numbers.
        nudrow_start.Maximum = SOUDGV.Rows.Count
        nudrow_end.Value = SOUDGV.Rows.Count
        nudrow_end.Maximum = SOUDGV.Rows.Count
        txtrow.Text = ""
        Dgv_Name = _Dgv_Name
        Load_DGVPRNCOL()
        txtmaintitle.Text = _MainTitle
        txtsectitle.Text = _SecondTitle
        optfx_zx.Checked = True
        Load_PrinterList()

        ' Runs last, so saved page settings replace the defaults set above, including the
        ' orientation chosen on the previous line.
        Prn_Para_Read_InIFile()
    End Sub


    ''' <summary>
    ''' Rechecks the print/export permission each time the form is activated. The export button is
    ''' only ever switched off here, never switched back on.
    ''' </summary>
    Private Sub frmprndgv_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        btnprn.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("打印、导出", False, "")
        If btnoutxls.Enabled Then
            btnoutxls.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("打印、导出", False, "")
        End If
        btnpre.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("打印、导出", False, "")

    End Sub

    ''' <summary>
    ''' Rebuilds DGVPRN as a new DataTable holding only the ticked columns, in the current DGVPRNCOL
    ''' row order, and only the rows listed in PrnRow. The source column styles and widths are then
    ''' applied to it. It returns False if no column is ticked or the row selection is invalid.
    ''' </summary>
    Private Function DGVPRN_GetVal_From_DGV() As Boolean
        Dim ColName As String = ""
        Dim SouColname As String
        Dim i As Integer, ii As Integer, iii As Integer
        Dim PrnCheck As Boolean = False
        Dim Para_i As Object
        Dim sour_DGVdt As DataTable
        For i = 0 To DGVPRNCOL.Rows.Count - 1
            If DGVPRNCOL.Rows(i).Cells("打印").Value = True Then PrnCheck = True '这列要打印
        Next
        If PrnCheck = False Then
            MessageBox.Show("您没有选择打印列，请先选择需要打印的列！")
            Return False
        End If
        If GetPrnRow() = False Then Return False
        sour_DGVdt = New DataTable
        ' The DataTable is needed only to copy each printed column's DataType.
        sour_DGVdt = SOUDGV.DataSource
        Dim dt As New DataTable

        ColName = ""
        Para_i = Nothing
        ii = -1
        ' Sized to hold every listed column. Only indices 0..ii are filled, and they line up with
        ' dt's column order.
        Dim cols() As String = New String(DGVPRNCOL.Rows.Count) {}
        Dim cols_SOU() As String = New String(DGVPRNCOL.Rows.Count) {}
        For i = 0 To DGVPRNCOL.Rows.Count - 1
            If DGVPRNCOL.Rows(i).Cells("打印").Value = True Then
                ii = ii + 1
                ' Printed columns are named by header text, so two ticked columns with the same
                ' header text make Columns.Add throw.
                cols(ii) = DGVPRNCOL.Rows(i).Cells("列名称").Value
                cols_SOU(ii) = DGVPRNCOL.Rows(i).Cells("列name").Value
                ' 库位 is always typed String, whatever the source column's type is.
                If cols(ii) = "库位" Then
                    dt.Columns.Add(cols(ii), GetType(String))
                Else
                    ' The lookup is by the grid column Name, so that Name must also exist as a
                    ' column in the source DataTable.
                    dt.Columns.Add(cols(ii), sour_DGVdt.Columns(cols_SOU(ii)).DataType)
                End If

            End If
        Next

        For ii = 1 To PrnRowNum
            Dim row As DataRow = dt.NewRow
            For iii = 0 To dt.Columns.Count - 1
                ' PrnRow holds 1-based numbers and Rows is 0-based. Entry 4 reads SOUDGV.Rows(3).
                row(cols(iii)) = SOUDGV.Rows(PrnRow(ii) - 1).Cells(cols_SOU(iii)).Value
            Next
            dt.Rows.Add(row)
        Next

        ' Clearing the binding first drops the previously generated columns before the new table
        ' is bound.
        DGVPRN.DataSource = Nothing
        DGVPRN.DataSource = dt
        For iii = 0 To DGVPRN.Columns.Count - 1
            ColName = cols(iii)
            SouColname = cols_SOU(iii)
            ' Index iii matches cols and cols_SOU because dt's columns were added in the same
            ' order.
            DGVPRN.Columns(iii).DefaultCellStyle = SOUDGV.Columns(SouColname).DefaultCellStyle
            DGVPRN.Columns(iii).DefaultCellStyle.Alignment = SOUDGV.Columns(SouColname).DefaultCellStyle.Alignment
            DGVPRN.Columns(iii).DefaultCellStyle.Format = SOUDGV.Columns(SouColname).DefaultCellStyle.Format
            DGVPRN.Columns(iii).DefaultCellStyle.Font = SOUDGV.Columns(SouColname).DefaultCellStyle.Font
            DGVPRN.Columns(iii).Width = SOUDGV.Columns(SouColname).Width
        Next

        DGVPRN.ReadOnly = True
        DGVPRN.AllowUserToAddRows = False
        DGVPRN.Refresh()
        Return True
    End Function

    ''' <summary>
    ''' Lists each visible source column in on-screen DisplayIndex order, not collection order. Each
    ''' row holds a print tick, the editable header text, and the hidden column Name used as the
    ''' key.
    ''' </summary>
    Private Sub Load_DGVPRNCOL()
        DGVPRNCOL.DataSource = Nothing
        Dim dt As New DataTable
        dt.Columns.Add("打印", GetType(Boolean))
        dt.Columns.Add("列名称", GetType(String))
        dt.Columns.Add("列name", GetType(String))
        Dim colname As String = ""
        Dim dr As DataRow
        Dim rd As OleDb.OleDbDataReader = Nothing
        Try
            ' For each display position i, the inner loop finds the column with that DisplayIndex
            ' and stops there. Hidden columns are skipped, so their position produces no row.
            For i As Integer = 0 To SOUDGV.ColumnCount - 1
                For j As Integer = 0 To SOUDGV.ColumnCount - 1
                    If SOUDGV.Columns(j).DisplayIndex = i Then
                        If SOUDGV.Columns(j).Visible = False Then Continue For
                        colname = SOUDGV.Columns(j).Name
                        dr = dt.NewRow
                        If Dgv_Name <> "" Then
                            ' The shared reader is closed before RunSql reuses it for the next
                            ' column's query. The Finally block closes the last one.
                            If Not IsNothing(rd) Then rd.Close()
                            CNsys.RunSql("select * from 表格不打印项 where 表格名称='" & Replace(Dgv_Name, "'", "''") & "' and 不打印列名称='" & Replace(colname, "'", "''") & "'", rd)
                            ' A row in 表格不打印项 for this grid and column name means the column
                            ' starts unticked.
                            dr("打印") = Not rd.HasRows
                        Else
                            dr("打印") = True
                        End If
                        dr("列名称") = SOUDGV.Columns(j).HeaderText
                        dr("列name") = SOUDGV.Columns(j).Name
                        dt.Rows.Add(dr)
                        Exit For
                    End If
                Next
            Next
            DGVPRNCOL.DataSource = dt
            DGVPRNCOL.ReadOnly = False
            DGVPRNCOL.Columns("列名称").ReadOnly = False
            DGVPRNCOL.Columns("打印").Width = 80
            DGVPRNCOL.Columns("列名称").Width = 200
            DGVPRNCOL.Columns("列name").ReadOnly = True
            DGVPRNCOL.Columns("列name").Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Makes 表格不打印项 the inverse of the ticks. All rows for this grid are deleted, then one row is
    ''' added per unticked column Name, which is what Load_DGVPRNCOL reads back.
    ''' </summary>
    Private Sub Save_DGVPRNCOL()
        If Dgv_Name = "" Then Exit Sub
        If DGVPRNCOL.Rows.Count <= 0 Then Exit Sub
        Dim colname As String = ""
        CNsys.RunSql("delete * from 表格不打印项 where 表格名称='" & Replace(Dgv_Name, "'", "''") & "'")
        For i As Integer = 0 To DGVPRNCOL.Rows.Count - 1
            colname = DGVPRNCOL.Rows(i).Cells("列name").Value
            If DGVPRNCOL.Rows(i).Cells("打印").Value = False Then
                CNsys.RunSql("insert into 表格不打印项  (表格名称,不打印列名称) values ('" & Replace(Dgv_Name, "'", "''") & "','" & Replace(colname, "'", "''") & "')")
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lists installed printers and preselects the system default. With none installed, it adds a
    ''' placeholder entry and disables printing.
    ''' </summary>
    Private Sub Load_PrinterList()
        CmbPrinter.Items.Clear()
        ' On this branch CmbPrinter.Text stays the placeholder, and Prn passes that text to the
        ' report as the printer name.
        If PrinterSettings.InstalledPrinters.Count <= 0 Then
            CmbPrinter.Items.Add("没找到打印机 ")
            btnprn.Enabled = False
        Else
            Dim defaultPrinterName As String = ""
            Dim ps As New PrinterSettings
            For Each sPrinterName As String In PrinterSettings.InstalledPrinters
                ps.PrinterName = sPrinterName
                If ps.IsDefaultPrinter Then defaultPrinterName = sPrinterName
                CmbPrinter.Items.Add(sPrinterName)
            Next
            CmbPrinter.Text = defaultPrinterName
        End If
    End Sub
    ''' <summary>
    ''' Proc_mode selects the output: 打印, 预览, 修改, 导出xls, 导出txt or 导出npoi. Settings and column ticks
    ''' are saved before validation, so they persist even if the row input is rejected.
    ''' </summary>
    Public Sub Prn(ByVal Proc_mode As String)
        Dim report As FastReport.Report
        Dim pg As FastReport.ReportPage
        Dim DS As DataSet
        Dim dt_DGV As DataTable
        Dim dt_ColWidth As DataTable
        Dim dt_Align As DataTable
        Dim dt_Gsxx As DataTable
        Prn_Para_Save_InIFile()
        Save_DGVPRNCOL()
        If DGVPRN_GetVal_From_DGV() = False Then Exit Sub
        ' The text export works straight from DGVPRN and needs no DataSet.
        If Proc_mode.ToUpper() = "导出txt".ToUpper() Then
            Me.ExportTxt(DGVPRN)
            Exit Sub
        End If
        DS = New DataSet
        dt_DGV = New DataTable
        dt_DGV.TableName = "表格"
        DS.Tables.Add(dt_DGV)

        ' dt_DGV takes DGVPRN's contents and is the table the report or the NPOI export reads.
        Fastreport_Prn.Mdl_prn.Prn_Fill_Dgv_To_DataTable(dt_DGV, DGVPRN, False, False)
        If Proc_mode.ToUpper() = "导出npoi".ToUpper() Then
            ' An empty returned file name is treated as no export, so the open-file prompt is
            ' skipped.
            Dim StrFileName As String = ExcelProc.Mdl_npoi.ReadDataTableToExcel(dt_DGV, "")
            If StrFileName <> "" Then
                If MessageBox.Show("数据导出成功！" & vbCrLf & vbCrLf & "您现在要打开查看吗？", "导出成功", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    MyProg.Mdl_公共子程序.Open_File_Xls(StrFileName)
                End If
            End If
            Exit Sub
        End If

        ' 列宽 and 对齐 each get one column per printed column, named after it and holding its width
        ' or alignment code as a string.
        dt_ColWidth = New DataTable
        dt_ColWidth.TableName = "列宽"
        DS.Tables.Add(dt_ColWidth)

        dt_Align = New DataTable
        dt_Align.TableName = "对齐"
        DS.Tables.Add(dt_Align)
        ' Declared outside the loop. A column whose alignment matches no case, such as NotSet,
        ' keeps the previous column's code, and the first column gets "".
        Dim Hor_Align As String = ""
        For i As Integer = 0 To DGVPRN.Columns.Count - 1
            ' A width of 85 pixels is stored as "85.00".
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_ColWidth, DGVPRN.Columns(i).Name, DGVPRN.Columns(i).Width.ToString("0.00"))
            Select Case DGVPRN.Columns(i).DefaultCellStyle.Alignment
                Case DataGridViewContentAlignment.BottomLeft, DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.TopLeft ' "靠左对齐"
                    Hor_Align = "-1"
                Case DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.TopCenter  '"居中对齐"
                    Hor_Align = "0"
                Case DataGridViewContentAlignment.BottomRight, DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.TopRight  ' "靠右对齐"
                    Hor_Align = "1"
            End Select
            Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_Align, DGVPRN.Columns(i).Name, Hor_Align)
        Next

        '所有表格数据存放完成
        dt_Gsxx = New DataTable
        ' 参数 carries the header values for the template: titles, print time, auto-width and
        ' column-width modes, and the row-height factor.
        dt_Gsxx.TableName = "参数"
        DS.Tables.Add(dt_Gsxx)
        Fastreport_Prn.Mdl_prn.Prn_Fill_Gsxx(dt_Gsxx)

        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_Gsxx, "主标题", txtmaintitle.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_Gsxx, "副标题", txtsectitle.Text)
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_Gsxx, "打印时间", Now.ToString(OC_format_DateTime))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_Gsxx, "自适应纸张宽度", IIf(chkAutoWidth.Checked, "是", "否"))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_Gsxx, "自动列宽", IIf(optcolwidth_auto.Checked, "是", "否"))
        Fastreport_Prn.Mdl_prn.Dt_Add_ColAndVal_Str(dt_Gsxx, "行高倍数", NudRowHeighBs.Value.ToString)
        report = New FastReport.Report
        report.Load(LOC_Str_PrnFile_report)
        ' The four tables are registered under their TableName values, which the loaded template
        ' refers to.
        report.RegisterData(DS)
        report.PrintSettings.Printer = CmbPrinter.Text
        pg = New FastReport.ReportPage
        ' Only the first page of the template is resized. The New ReportPage above is replaced at
        ' once.
        pg = report.Pages(0)
        Select Case Proc_mode
            Case "导出xls"
                ' The spreadsheet export uses a very large page so the data is not split across
                ' pages.
                pg.PaperWidth = 2000 : pg.PaperHeight = 300000 '导出时 纸张取无限长宽
            Case Else '导出 表格打印 预览时
                '根据表格设置打印的纸张大小 方向,页边距
                pg.PaperWidth = NUDpaper_Width.Value
                pg.PaperHeight = NUDpaper_Heigh.Value
                ' Landscape comes only from the 横向 option. Width and height are passed as entered.
                pg.Landscape = IIf(optfx_hx.Checked, True, False)
                pg.TopMargin = NUDbj_top.Value
                pg.BottomMargin = NUDbj_bottom.Value
                pg.LeftMargin = NUDbj_left.Value
                pg.RightMargin = NUDbj_right.Value
        End Select

        Select Case Proc_mode
            Case "打印"
                ' Prints straight to the printer chosen in CmbPrinter, without a print dialog.
                report.PrintSettings.ShowDialog = False
                report.Print()
            Case "预览"
                report.Show()
            Case "修改"
                report.Design()
            Case "导出xls"
                Try
                    Dim sfd As New SaveFileDialog()
                    sfd.Filter = "xlsx文件|*.xlsx"
                    Dim strfilename As String = ""
                    If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub
                    ' Prepare builds the pages before Export writes them to the chosen .xlsx file.
                    ' Cancelling the dialog exits before any work is done.
                    report.Prepare()
                    Dim xls_export As New Excel2007Export
                    report.Export(xls_export, sfd.FileName)
                Catch ex As Exception
                    MessageBox.Show("导出文件失败！" & vbCrLf & ex.Message)
                End Try
        End Select
    End Sub

    Private Sub btnprn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn.Click
        Prn("打印")
    End Sub
    Private Sub btnoutxls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnoutxls.Click
        Me.ContextMenuStrip_Excel.Show(MousePosition.X, MousePosition.Y)
    End Sub
    Private Sub btnpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpre.Click
        Prn("预览")
    End Sub
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the grid as tab-separated text to a file chosen through an .xls filter. It returns
    ''' False on cancel, an empty grid or any exception, and True after a successful write.
    ''' </summary>
    Public Function ExportTxt(ByVal datagrid As DataGridView) As Boolean
        Dim sfd As SaveFileDialog = New SaveFileDialog()
        sfd.Filter = "xls文件|*.xls"
        Dim strfilename As String = ""
        If sfd.ShowDialog() <> DialogResult.OK Then Return False
        strfilename = sfd.FileName
        Try
            If datagrid Is Nothing Then
                MessageBox.Show("没有记录不能导出数据", "CysaLia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            If datagrid.Rows.Count > 0 Then
                Dim strExpExcName As String = Strings.Right(strfilename, 4)
                If strExpExcName = "" Then
                    ExportTxt = False
                    Exit Function
                End If

                Dim fs As New FileStream(strfilename, FileMode.Create)
                Dim sw As New StreamWriter(fs, System.Text.Encoding.Default)
                ' The first line holds the file path and the current time, each preceded by a tab.
                sw.WriteLine(vbTab & strfilename & vbTab & DateTime.Now)
                Dim columnValue As String = ""
                ' The header row uses column Names. For DGVPRN these are the header texts given to
                ' the DataTable's columns.
                For i As Integer = 0 To datagrid.Columns.Count - 1
                    columnValue = datagrid.Columns(i).Name
                    sw.Write(columnValue + vbTab)
                Next i
                ' The header ends with CR LF, while each data row below ends with LF only.
                sw.Write(vbCr & vbLf)
                For j As Integer = 0 To datagrid.Rows.Count - 1
                    For k As Integer = 0 To datagrid.Columns.Count - 1
                        Dim strcvalue As String
                        strcvalue = IIf(datagrid.Rows(j).Cells(k) Is DBNull.Value, "", datagrid.Rows(j).Cells(k).FormattedValue.ToString())
                        ' In String columns, a numeric value that starts with 0 or is longer than
                        ' six characters gets a leading apostrophe so a spreadsheet keeps it as
                        ' text. For example, "00123" becomes "'00123" and "1234567" becomes
                        ' "'1234567", while "123" stays unchanged.
                        If datagrid.Columns(k).ValueType Is GetType(String) Then  '如果单元格类型为string，则导出到EXCEL时单元格类型为文本型
                            If IsNumeric(strcvalue) Then
                                If strcvalue.Substring(0, 1) = "0" Or strcvalue.Length > 6 Then
                                    strcvalue = "'" & strcvalue
                                End If
                            End If
                        End If
                        sw.Write(strcvalue + vbTab)
                    Next k
                    sw.Write(vbLf)
                Next j
                sw.Close()
                fs.Close()
                If MessageBox.Show("数据导出成功！" & vbCrLf & vbCrLf & "您现在要打开查看吗？", "导出成功", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    MyProg.Mdl_公共子程序.Open_File_Xls((strfilename))
                End If
                Return True
            Else
                MessageBox.Show("没有记录不能导出数据", "导出失败", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("导出失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    '保存打印参数
    Private Sub Prn_Para_Save_InIFile()
        Try
            ' Replaces every row of 表格打印参数 with one key/value row per page setting. Values are
            ' stored as text and read back by Prn_Para_Read_InIFile under the same keys.
            CNsys.RunSql("delete * from 表格打印参数")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('纸张打印方向','" & IIf(optfx_hx.Checked, "横向", "纵向") & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('纸张宽','" & NUDpaper_Width.Value.ToString & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('纸张高','" & NUDpaper_Heigh.Value.ToString & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('自适应纸张宽度','" & IIf(chkAutoWidth.Checked, "1", "0") & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('左边距','" & NUDbj_left.Value.ToString & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('右边距','" & NUDbj_right.Value.ToString & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('上边距','" & NUDbj_top.Value.ToString & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('下边距','" & NUDbj_bottom.Value.ToString & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('列宽','" & IIf(optcolwidth_display.Checked, "显示效果", "自动计算") & "')")
            CNsys.RunSql("insert into 表格打印参数 (项目,值) values ('行高倍数','" & NudRowHeighBs.Value.ToString & "')")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Applies defaults first, then overrides them with any matching keys from 表格打印参数. Unknown keys
    ''' are ignored. Any exception, including a value outside a spinner's Minimum/Maximum, is
    ''' swallowed and ends the loop, keeping whatever was already applied.
    ''' </summary>
    Private Sub Prn_Para_Read_InIFile()
        Dim rd As OleDb.OleDbDataReader = Nothing
        Dim strvalue As String
        Dim decvalue As Decimal
        Dim strcolwidth As String, strfxhx As String
        Try
            ' Defaults: portrait, 210 × 297, margins of 10, row-height factor 1.3, and column
            ' widths as displayed.
            optfx_zx.Checked = True
            NUDpaper_Width.Value = 210
            NUDpaper_Heigh.Value = 297
            chkAutoWidth.Checked = False
            NUDbj_left.Value = 10
            NUDbj_right.Value = 10
            NUDbj_top.Value = 10
            NUDbj_bottom.Value = 10
            NudRowHeighBs.Value = 1.3
            optcolwidth_display.Checked = True
            decvalue = 0
            CNsys.RunSql("select * from 表格打印参数", rd)
            Do While rd.Read
                strvalue = OC_DbFiledVal_Ret_StrVal(rd("项目"))
                If strvalue = "纸张打印方向" Then
                    strfxhx = OC_DbFiledVal_Ret_StrVal(rd("值"))
                    If strfxhx = "纵向" Then
                        optfx_zx.Checked = True
                    ElseIf strfxhx = "横向" Then
                        optfx_hx.Checked = True
                    End If
                ElseIf strvalue = "列宽" Then
                    strcolwidth = OC_DbFiledVal_Ret_StrVal(rd("值"))
                    If strcolwidth = "显示效果" Then
                        optcolwidth_display.Checked = True
                    ElseIf strcolwidth = "自动计算" Then
                        optcolwidth_auto.Checked = True
                    End If
                ElseIf strvalue = "左边距" Then
                    decvalue = OC_DbFiledVal_Ret_DecimalVal(rd("值"))
                    ' Margins are checked against the paper size at the moment they are read. If
                    ' the 纸张宽 row comes later, the default 210 is used for the check. A value
                    ' below 0 or wider than the paper becomes 0.
                    NUDbj_left.Value = IIf(decvalue < 0 Or decvalue > NUDpaper_Width.Value, 0, decvalue)
                ElseIf strvalue = "右边距" Then
                    decvalue = OC_DbFiledVal_Ret_DecimalVal(rd("值"))
                    NUDbj_right.Value = IIf(decvalue < 0 Or decvalue > NUDpaper_Width.Value, 0, decvalue)
                ElseIf strvalue = "上边距" Then
                    decvalue = OC_DbFiledVal_Ret_DecimalVal(rd("值"))
                    NUDbj_top.Value = IIf(decvalue < 0 Or decvalue > NUDpaper_Heigh.Value, 0, decvalue)
                ElseIf strvalue = "下边距" Then
                    decvalue = OC_DbFiledVal_Ret_DecimalVal(rd("值"))
                    NUDbj_bottom.Value = IIf(decvalue < 0 Or decvalue > NUDpaper_Heigh.Value, 0, decvalue)
                ElseIf strvalue = "行高倍数" Then
                    decvalue = OC_DbFiledVal_Ret_DecimalVal(rd("值"))
                    ' A factor outside 0.5..5 falls back to 1.3. For example, a stored 8 becomes
                    ' 1.3.
                    NudRowHeighBs.Value = IIf(CDbl(decvalue) < 0.5 Or decvalue > 5, 1.3, decvalue)
                ElseIf strvalue = "纸张宽" Then
                    NUDpaper_Width.Value = OC_DbFiledVal_Ret_DecimalVal(rd("值"))
                ElseIf strvalue = "纸张高" Then
                    NUDpaper_Heigh.Value = OC_DbFiledVal_Ret_DecimalVal(rd("值"))
                ElseIf strvalue = "自适应纸张宽度" Then
                    ' Only "0" turns auto-width off. Any other stored text turns it on.
                    chkAutoWidth.Checked = IIf(OC_DbFiledVal_Ret_StrVal(rd("值")) = "0", False, True)
                End If
            Loop
        Catch ex As Exception
        Finally
            If Not IsNothing(rd) Then rd.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Swaps the selected column entry with the one above by rebuilding the row at index-1.
    ''' DGVPRNCOL row order is the printed column order.
    ''' </summary>
    Private Sub btnmoveup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmoveup.Click
        If DGVPRNCOL.SelectedRows.Count <= 0 Then
            MessageBox.Show("请先选择表格中要上移的行!")
            Exit Sub
        End If
        ' Row 0 cannot move up, so the method stops here with a message.
        If DGVPRNCOL.SelectedRows(0).Index = 0 Then
            MessageBox.Show("已经到最顶行！")
            Exit Sub
        End If
        Dim index As Integer = DGVPRNCOL.SelectedRows(0).Index
        Dim dt As New DataTable
        dt = DGVPRNCOL.DataSource
        Dim b As Boolean = dt.Rows(index)(0)
        Dim a1 As String = dt.Rows(index)(1)
        Dim a2 As String = dt.Rows(index)(2)
        ' A fresh row is built from the three values before the old one is removed, then inserted
        ' one position higher.
        Dim dr As DataRow = dt.NewRow
        dr(0) = b : dr(1) = a1 : dr(2) = a2
        dt.Rows.RemoveAt(index)
        dt.Rows.InsertAt(dr, index - 1)
        DGVPRNCOL.DataSource = dt
        DGVPRNCOL.ClearSelection()
        ' Reselects the moved entry so repeated clicks keep moving the same column.
        DGVPRNCOL.Rows(index - 1).Selected = True
    End Sub

    ''' <summary>
    ''' Mirror of the move-up handler. The last row cannot move down, and the entry is reinserted at
    ''' index+1.
    ''' </summary>
    Private Sub btnmovedown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmovedown.Click
        If DGVPRNCOL.SelectedRows.Count <= 0 Then
            MessageBox.Show("请先选择表格中要下移的行!")
            Exit Sub
        End If
        If DGVPRNCOL.SelectedRows(0).Index = DGVPRNCOL.RowCount - 1 Then
            MessageBox.Show("已经到最末尾行！")
            Exit Sub
        End If
        Dim index As Integer = DGVPRNCOL.SelectedRows(0).Index
        Dim dt As New DataTable
        dt = DGVPRNCOL.DataSource
        Dim b As Boolean = dt.Rows(index)(0)
        Dim a1 As String = dt.Rows(index)(1)
        Dim a2 As String = dt.Rows(index)(2)
        Dim dr As DataRow = dt.NewRow
        dr(0) = b : dr(1) = a1 : dr(2) = a2
        dt.Rows.RemoveAt(index)
        dt.Rows.InsertAt(dr, index + 1)
        DGVPRNCOL.DataSource = dt
        DGVPRNCOL.ClearSelection()
        DGVPRNCOL.Rows(index + 1).Selected = True
    End Sub

    ''' <summary>
    ''' Focusing either spinner switches to range mode, so GetPrnRow reads the spinners.
    ''' </summary>
    Private Sub nudrow_start_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudrow_start.GotFocus, nudrow_end.GotFocus
        optrowfromto.Checked = True
    End Sub

    ''' <summary>
    ''' Focusing the text box switches to manual mode, so GetPrnRow reads txtrow.
    ''' </summary>
    Private Sub txtrow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtrow.GotFocus
        optrowman.Checked = True
    End Sub

    ''' <summary>
    ''' Runs the FastReport .xlsx export path of Prn.
    ''' </summary>
    Private Sub ToolStripMenuItem_2007excel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Prn("导出xls")
    End Sub

    ''' <summary>
    ''' This menu item runs the tab-separated text export through ExportTxt.
    ''' </summary>
    Private Sub ToolStripMenuItem_2003excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_2003excel.Click
        Prn("导出txt")
    End Sub

    ''' <summary>
    ''' Runs the NPOI export path of Prn.
    ''' </summary>
    Private Sub Excel快速导出_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excel快速导出.Click
        Prn("导出npoi")
    End Sub
End Class
