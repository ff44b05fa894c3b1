' Lets the user pick an Excel file and loads its rows into the form's public parallel arrays,
' which the calling code reads after the dialog closes with OK. Set_Ywlx must be called first: it
' builds the sample grid and fills the layout combo, and changing that combo hides sample columns
' through Style_Chg. Start_Proc checks the path, runs Read_Excel, and then either closes the
' dialog or shows a preview. Rec_num ties the arrays together: it is -1 when no rows were read,
' and otherwise the last filled index. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text

Imports WindowsApplication1.ExcelProc
Imports WindowsApplication1.MyDB
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class FrmFrom_xls_in
    Private Ywlx As String = ""
    ''' <summary>
    ''' Index of the last filled element shared by all six arrays, so the record count is Rec_num +
    ''' 1; -1 means nothing usable was read.
    ''' </summary>
    Public Rec_num As Integer = -1
    ''' <summary>
    ''' Parallel arrays: element i of each one describes the same spreadsheet row. Read_Excel sets
    ''' every Bkid to 0 and every Dj to Con_NotVal, and Sou_Text holds a copy of Txm.
    ''' </summary>
    Public Bkid() As Int64
    Public Txm() As String
    Public SL() As Decimal
    Public Dj() As Decimal
    Public ZK() As Decimal
    Public Sou_Text() As String

    ''' <summary>
    ''' 设置必须的参数
    ''' </summary>
    ''' <param name="_Ywlx"></param>
    ''' <remarks></remarks>
    Public Sub Set_Ywlx(ByVal _Ywlx As String)
        ' The grid is built before the combo is filled because setting SelectedIndex raises
        ' SelectedIndexChanged, and Style_Chg then indexes DGV.Columns(0) to (4).
        Dgv_init()
        Ywlx = _Ywlx
        Cmbstyle.Items.Clear()
        ' If Ywlx matches no case, the combo stays empty and Cmbstyle.Text is "", so Read_Excel
        ' keeps a third-column discount whenever the sheet has one.
        Select Case Ywlx
            Case "条形码"
                Cmbstyle.Items.Add("条形码")
                Cmbstyle.SelectedIndex = 0
            Case YwDj_Type.Pd_zsd, YwDj_Type.Zc_zsd
                Cmbstyle.Items.Add("条形码,数量")
                Cmbstyle.SelectedIndex = 0
            Case YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd, YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd, YwDj_Type.Lsd
                Cmbstyle.Items.Add("条形码,数量")
                Cmbstyle.Items.Add("条形码,数量,折扣")
                Cmbstyle.SelectedIndex = 1
            Case YwDj_Type.Qcjz
                Cmbstyle.Items.Add("条形码,数量")
                Cmbstyle.Items.Add("条形码,数量,单价")
                Cmbstyle.SelectedIndex = 0
        End Select
    End Sub

    Private Sub Cmbstyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbstyle.SelectedIndexChanged
        Style_Chg()
    End Sub

    ''' <summary>
    ''' Builds a three-row sample table showing the expected sheet layout; the first column imitates
    ''' spreadsheet row numbers.
    ''' </summary>
    Private Sub Dgv_init()
        Dim dt As New DataTable
        Dim dr As DataRow

        dt.Columns.Add(" ", GetType(String))
        dt.Columns.Add("A", GetType(String))
        dt.Columns.Add("B", GetType(String))
        dt.Columns.Add("C", GetType(String))
        dt.Columns.Add("D", GetType(String))
        dr = dt.NewRow
        dr(0) = "1"
        dr(1) = "条形码"
        dr(2) = "数量"
        dr(3) = "单价"
        dr(4) = "折扣"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr(0) = "2"
        dr(1) = "sp001"
        dr(2) = "1"
        dr(3) = "3.50"
        dr(4) = "1.00"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr(0) = "3"
        dr(1) = "sp002"
        dr(2) = "5.5"
        dr(3) = "2.00"
        dr(4) = "0.80"
        dt.Rows.Add(dr)

        ' Clearing DataSource first drops the old binding, so a repeated Set_Ywlx regenerates the
        ' columns; widths are set afterwards because binding creates the columns.
        DGV.DataSource = Nothing
        DGV.DataSource = dt
        DGV.Columns(0).Width = 60
        DGV.Columns(1).Width = 150
        DGV.Columns(2).Width = 100
        DGV.Columns(3).Width = 100
        DGV.Columns(4).Width = 100
    End Sub

    ''' <summary>
    ''' Resets all columns to visible and then hides the ones the chosen layout leaves out; for
    ''' example "条形码,数量,折扣" hides only column 3, leaving barcode, quantity and discount.
    ''' </summary>
    Private Sub Style_Chg()
        '默认显示所有
        DGV.Columns(0).Visible = True
        DGV.Columns(1).Visible = True
        DGV.Columns(2).Visible = True
        DGV.Columns(3).Visible = True
        DGV.Columns(4).Visible = True
        Select Case Cmbstyle.Text
            Case "条形码"
                DGV.Columns(2).Visible = False
                DGV.Columns(3).Visible = False
                DGV.Columns(4).Visible = False
            Case "条形码,数量"
                DGV.Columns(3).Visible = False
                DGV.Columns(4).Visible = False
            Case "条形码,数量,单价"
                DGV.Columns(4).Visible = False
            Case "条形码,数量,折扣"
                DGV.Columns(3).Visible = False
        End Select

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Start_Proc(False)
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Start_Proc(True)
    End Sub

    ''' <summary>
    ''' Returns False when the path is empty or missing, or when no records were read. With
    ''' Pre_Read_Flag False, setting DialogResult to OK closes the modal form so the caller can read
    ''' the arrays; with True, the form stays open after the preview.
    ''' </summary>
    Private Function Start_Proc(ByVal Pre_Read_Flag As Boolean) As Boolean
        If TxtPath_Filename.Text <> "" Then
            If Not IO.File.Exists(TxtPath_Filename.Text) Then
                MsgBox("文件不存在，或是文件名有误！")
                TxtPath_Filename.Focus()
                Return False
            End If
        Else
            MessageBox.Show("请先选择文件！")
            Return False
        End If
        ' Read_Excel repeats the path checks and reports its own errors; in every failure case
        ' Rec_num stays -1, and the check below catches that.
        Read_Excel()

        If Rec_num = -1 Then
            MsgBox("没能读取到记录！")
            Return False
        End If
        If Pre_Read_Flag = False Then
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Dim frm As New frmFrom_Report

            frm.LBmain.Text = "读取excel文件数据"
            frm.Text = frm.LBmain.Text
            ' Shows the count, not the index; for example Rec_num = 2 displays 3 rows.
            frm.LB1.Text = "共读取到:" & (Rec_num + 1).ToString & " 行数据"
            frm.lb2.Text = "读取成功的记录:"
            frm.Disp_Excel_Pre_Read(Rec_num, Txm, SL, ZK)
            frm.ShowDialog()
            frm.Dispose()

        End If

        Return True
    End Function

    ''' <summary>
    ''' 使用NPOI读取excel文件
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Read_Excel()
        Try
            Dim dtExcel As DataTable
            Dim Dr As DataRow

            ' Reset first so that every early exit below reports no records, even though the
            ' arrays still hold the previous read until the ReDim below.
            Rec_num = -1

            If TxtPath_Filename.Text <> "" Then
                If Not IO.File.Exists(TxtPath_Filename.Text) Then
                    MsgBox("文件不存在，或是文件名有误！")
                    TxtPath_Filename.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("请先选择一个导入的文件！")
                TxtPath_Filename.Focus()
                Exit Sub
            End If

            dtExcel = New DataTable
            ' ReadExcelToDatatable returning Nothing ends the read with Rec_num at -1; the
            ' DataTable created on the previous line is simply replaced.
            dtExcel = ReadExcelToDatatable(TxtPath_Filename.Text)
            If dtExcel Is Nothing Then
                Exit Sub
            End If
            If dtExcel.Rows.Count = 0 Then
                Cursor = Cursors.Default
                MsgBox("没有数据要导入。")
                Exit Sub
            End If
            ' At least two columns are required, barcode and quantity; because of this check the
            ' >= 2 test inside the loop always holds.
            If dtExcel.Columns.Count < 2 Then
                Cursor = Cursors.Default
                MsgBox("导入失败！" & vbCrLf & vbCrLf & " Excel表格的列数不正确，请按照格式要求进行填写！", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Rec_num = -1
            ' Arrays start with one element, and ReDim Preserve grows them by one for each
            ' accepted row while keeping earlier values.
            ReDim Bkid(0), Txm(0), SL(0), Dj(0), ZK(0), Sou_Text(0)

            For Each Dr In dtExcel.Rows
                '第一个参数
                If IsDBNull(Dr(0)) OrElse Dr(0).ToString = "" Then
                    Continue For
                End If

                Rec_num = Rec_num + 1
                ReDim Preserve Bkid(Rec_num), Txm(Rec_num), SL(Rec_num), Dj(Rec_num), ZK(Rec_num), Sou_Text(Rec_num)
                Dj(Rec_num) = Con_NotVal
                Bkid(Rec_num) = 0
                Txm(Rec_num) = OC_Str_Rules(Dr(0).ToString)
                If dtExcel.Columns.Count >= 2 Then
                    Try
                        ' Quantity is parsed from the cell text with CDec; "5.5" gives 5.5, while
                        ' empty or non-numeric text such as "abc" gives 0 instead of aborting the
                        ' import.
                        SL(Rec_num) = CDec(Dr(1).ToString)
                    Catch ex As Exception
                        SL(Rec_num) = 0D
                    End Try
                End If
                If dtExcel.Columns.Count >= 3 Then
                    Try
                        ' The third sheet column is read as the discount; text that fails to parse
                        ' becomes Con_NotVal.
                        ZK(Rec_num) = CDec(Dr(2).ToString)
                    Catch ex As Exception
                        ZK(Rec_num) = Con_NotVal
                    End Try
                Else
                    ZK(Rec_num) = Con_NotVal
                End If
                Sou_Text(Rec_num) = Txm(Rec_num)

                ' The "条形码,数量" layout discards any discount, even when the sheet has a third
                ' column.
                Select Case Cmbstyle.Text
                    Case "条形码,数量"
                        ZK(Rec_num) = Con_NotVal
                End Select
            Next

        Catch ex As Exception
            ' If an exception occurs part-way through the loop, Rec_num keeps the rows already
            ' stored, so Start_Proc can continue with the partial data.
            Cursor = Cursors.Default
            MsgBox("读取失败！", MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 使用Mydb 里的Excel键值读取excel，读取慢
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub old_Read_Excel()
        ' Reads the same columns through a MyDB "Excel" connection and a forward-only OleDb
        ' reader, querying only the sheet named Sheet1, and fills the arrays row by row with the
        ' same skip and parse rules.
        Dim DB As MyDB
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Dim SqlStr As New Text.StringBuilder
        Dim dt As New DataTable
        Dim ds As New DataSet

        If TxtPath_Filename.Text <> "" Then
            If Not IO.File.Exists(TxtPath_Filename.Text) Then
                MsgBox("文件不存在，或是文件名有误！")
                TxtPath_Filename.Focus()
                Exit Sub
            End If
        Else
            MsgBox("请先选择一个导入的文件！")
            TxtPath_Filename.Focus()
            Exit Sub
        End If

        Rec_num = -1
        ReDim Bkid(0), Txm(0), SL(0), ZK(0), Sou_Text(0)
        DB = New MyDB

        Cursor = Cursors.WaitCursor
        Try
            ' If the connection fails, the Finally block still restores the cursor.
            If Not DB.OpenDb("Excel", TxtPath_Filename.Text, "", "", "") Then
                Exit Sub
            End If

            DB.RunSql("SELECT  * FROM [Sheet1$] ", Dr)

            If Not Dr.HasRows Then
                Cursor = Cursors.Default
                MsgBox("没有数据要导入。")
                Exit Sub
            End If

            If Dr.FieldCount < 2 Then
                Cursor = Cursors.Default
                MsgBox("导入失败！" & vbCrLf & vbCrLf & " Excel表格的列数不正确，请按照格式要求进行填写！", MsgBoxStyle.Critical)
                Exit Sub
            End If

            While Dr.Read
                '第一个参数
                If IsDBNull(Dr(0)) OrElse Dr(0).ToString = "" Then
                    Continue While
                End If

                Rec_num = Rec_num + 1
                ReDim Preserve Bkid(Rec_num), Txm(Rec_num), SL(Rec_num), ZK(Rec_num), Sou_Text(Rec_num)

                Bkid(Rec_num) = 0
                Txm(Rec_num) = OC_Str_Rules(Dr(0).ToString)
                Try
                    SL(Rec_num) = CDec(Dr(1).ToString)
                Catch ex As Exception
                    SL(Rec_num) = 0D
                End Try
                If Dr.FieldCount >= 3 Then
                    Try
                        ZK(Rec_num) = CDec(Dr(2).ToString)
                    Catch ex As Exception
                        ZK(Rec_num) = Con_NotVal
                    End Try

                Else
                    ZK(Rec_num) = Con_NotVal

                End If

                Sou_Text(Rec_num) = Txm(Rec_num)

                Select Case Cmbstyle.Text
                    Case "条形码,数量"
                        ZK(Rec_num) = Con_NotVal
                End Select
            End While


        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox("读取失败！", MsgBoxStyle.Critical)
        Finally
            ' The reader is closed on every path, including the Exit Sub calls inside the Try
            ' block.
            If Not IsNothing(Dr) Then
                Dr.Close()
            End If

            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSet_default_path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet_default_path.Click
        ' Opens the menu at the current mouse position rather than anchoring it to the button.
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 将当前路径作为默认读取路径ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 将当前路径作为默认读取路径ToolStripMenuItem.Click
        ' An empty or missing path falls back to the application startup folder; otherwise the
        ' folder of the full path is used, for example C:\data\in.xls gives C:\data. The result is
        ' persisted under a named setting.
        If TxtPath_Filename.Text = "" Then
            LOC_Str_default_File_Path = Application.StartupPath
        ElseIf IO.File.Exists(TxtPath_Filename.Text) Then
            LOC_Str_default_File_Path = IO.Path.GetDirectoryName(IO.Path.GetFullPath(TxtPath_Filename.Text))
        Else
            LOC_Str_default_File_Path = Application.StartupPath
        End If
        write_gsxx_simp_para("默认导入导出文件所在的路径", LOC_Str_default_File_Path.ToString)
    End Sub

    Private Sub Btnselect_filename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnselect_filename.Click
        Dim Dig As OpenFileDialog

        Dig = New OpenFileDialog

        ' The dialog opens in the saved default folder that the menu item above can change.
        Dig.InitialDirectory = LOC_Str_default_File_Path
        Dig.Filter = "Excel文件|*.xls;*.xlsx"
        Dig.FilterIndex = 1
        If Dig.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtPath_Filename.Text = Dig.FileName
        Else
            ' Cancelling leaves the current path text unchanged.
            Exit Sub
        End If

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        ' Closes the dialog with Cancel, so the caller should ignore whatever the arrays hold.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub Btnhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnhelp.Click
        Show_Help("其它技巧")
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

    End Sub

End Class
