' Loads an OleDb reader's result into a DataTable, binds it to a DataGridView and styles the grid
' from the global column tables, and adds and maintains 合计: and 小计: rows inside that table. T_Dt
' and T_Dgv are the shared state. Callers set T_SQLreader and the T_ options, then OC_Sqlrd_To_Dgv
' creates a fresh T_Dt, fills it (with 序号 at ordinal 0) and runs OC_Dt_To_Dgv, which applies
' widths, alignment, formats, visibility and colors in a fixed order. Header clicks go through
' DGVColumnHeaderMouseClick, which sorts on the 排序 column first so the sum row stays last, then
' renumbers 序号. Option Compare Text makes string comparisons with = and <> here ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Public Class Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Back color for rows whose label cell reads 小计:; OC_Set_DGV_SumRow_Backcolor applies it with
    ''' a regular font.
    ''' </summary>
    Public XjRow_BackColor As Color = Color.WhiteSmoke
    ''' <summary>
    ''' Back color for the row whose label cell reads 合计:; that row also gets a bold font.
    ''' </summary>
    Private SumRow_BackColor As Color = Color.LightGray
    Private XhCol_BackColor As Color = Color.WhiteSmoke
    Private FgCol_BackColor As Color = Color.MistyRose
    ''' <summary>
    ''' Sort direction for the next header click. DGVColumnHeaderMouseClick flips it after every
    ''' sort, whichever column was clicked, so the direction alternates across clicks.
    ''' </summary>
    Private m_order As String = " ASC "
    Public T_Dgv As DataGridView = New DataGridView
    Public T_Dt As DataTable = New DataTable
    ''' <summary>
    ''' Must be open and not yet read when OC_Sqlrd_To_Dgv runs; filling reads it to the end.
    ''' </summary>
    Public T_SQLreader As System.Data.OleDb.OleDbDataReader
    ''' <summary>
    ''' Columns with these names are always set NotSortable, both when binding and when their header
    ''' is clicked.
    ''' </summary>
    Private No_Sort_ColName() As String = {"序号", "选取"}
    ''' <summary>
    ''' Name of the column that holds the 合计: or 小计: label. When empty, sum-row coloring is skipped
    ''' and DGVColumnHeaderMouseClick numbers every row.
    ''' </summary>
    Public T_Sumcol_Text = ""   '数量的合计、小计
    ''' <summary>
    ''' Must be assigned before any sum or subtotal row is built, because those methods loop over
    ''' its upper bound and zero each listed column.
    ''' </summary>
    Public T_Sumcol_hjcols() As String '小计合计计算列名
    Public T_Add_NO As Boolean = True
    Public T_Add_Select As Boolean = True
    Public T_RowHeadersVisible As Boolean = True
    Public T_table_Name As String = ""
    Public T_DGVCOL_name() As String = {}
    Public T_DGVCOL_DispFlag() As Boolean = {}

    ''' <summary>
    ''' Numbers 序号 1..n in current display order, including any sum row, and stops after the first
    ''' column with that name.
    ''' </summary>
    Public Sub OC_Dgv_XH_rewrite()
        For i As Integer = 0 To T_Dgv.Columns.Count - 1
            If T_Dgv.Columns(i).Name.ToString = "序号" Then
                For j As Integer = 0 To T_Dgv.Rows.Count - 1
                    T_Dgv.Rows(j).Cells("序号").Value = j + 1
                Next
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The order matters: T_Dt is replaced first because OC_SQLreader_fill_DT adds columns to
    ''' whatever table T_Dt holds.
    ''' </summary>
    Public Sub OC_Sqlrd_To_Dgv()
        T_Dt = New DataTable
        OC_SQLreader_fill_DT()
        OC_Dt_To_Dgv()
    End Sub
    ''' <summary>
    ''' Works on the grid passed in, not T_Dgv, and marks each column that is not read-only.
    ''' </summary>
    Public Sub Dgv_Set_Allow_Edit_Col_BackColor(ByRef Dgv As DataGridView)
        For I As Integer = 0 To Dgv.Columns.Count - 1
            If Dgv.Columns(I).ReadOnly = False Then
                Dgv.Columns(I).DefaultCellStyle.BackColor = Color.Wheat
            End If
        Next
    End Sub
    ''' <summary>
    ''' Builds typed columns from the reader's schema, copies every row, then adds 序号. Returns the
    ''' row count after loading.
    ''' </summary>
    Public Function OC_SQLreader_fill_DT() As Integer
        Dim tbl_schema_table As New DataTable
        Dim t_dr As DataRow
        ' The schema table has one row per result column, in result order, with its ColumnName and
        ' DataType.
        tbl_schema_table = T_SQLreader.GetSchemaTable()
        For i As Integer = 0 To tbl_schema_table.Rows.Count - 1
            ' Result column names must be distinct, since Columns.Add rejects a duplicate name.
            T_Dt.Columns.Add(CStr(tbl_schema_table.Rows(i).Item("ColumnName")), CType(tbl_schema_table.Rows(i).Item("DataType"), Type))
        Next
        While T_SQLreader.Read
            t_dr = T_Dt.NewRow
            For i As Integer = 0 To tbl_schema_table.Rows.Count - 1
                ' Values are read by name, and t_dr(i) is filled by position, which matches
                ' because columns were added in schema order.
                t_dr(i) = T_SQLreader.Item(CStr(tbl_schema_table.Rows(i).Item("ColumnName")))
            Next
            T_Dt.Rows.Add(t_dr)
        End While
        OC_Dt_Add_No()
        Return T_Dt.Rows.Count
    End Function
    ''' <summary>
    ''' Rebuilds 序号 as an Integer column at ordinal 0 rather than reusing an existing one, so its
    ''' type and position are always reset.
    ''' </summary>
    Public Sub OC_Dt_Add_No()
        If T_Add_NO = True Then
            Dim FLag As Boolean = Check_Dt_ColName_Exist_Flag(T_Dt, "序号")
            If FLag = True Then
                T_Dt.Columns.Remove("序号")
            End If
            T_Dt.Columns.Add("序号", GetType(Integer))
            T_Dt.Columns("序号").SetOrdinal(0)
            ' Numbers follow row position, so a deleted row is skipped but still uses up a number.
            ' With rows 0..2 and row 1 deleted, the numbers are 1 and 3. Deleted rows cannot be
            ' written to.
            For i As Integer = 1 To T_Dt.Rows.Count
                FLag = T_Dt.Rows(i - 1).RowState = DataRowState.Deleted    '删除flag
                If FLag = True Then
                Else
                    T_Dt.Rows(i - 1)("序号") = i
                End If

            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds 选取 as a Boolean column, with False in each live row.
    ''' </summary>
    Public Sub OC_Dt_Add_Select()
        If T_Add_Select = True Then
            Dim FLag As Boolean = Check_Dt_ColName_Exist_Flag(T_Dt, "选取")
            If FLag = True Then
                T_Dt.Columns.Remove("选取")
            End If
            T_Dt.Columns.Add("选取", GetType(Boolean))
            ' Ordinal 1 puts it right after 序号. The table needs at least one other column for this
            ' ordinal to exist.
            T_Dt.Columns("选取").SetOrdinal(1)
            For i As Integer = 1 To T_Dt.Rows.Count
                FLag = T_Dt.Rows(i - 1).RowState = DataRowState.Deleted    '删除flag
                If FLag = True Then
                Else
                    T_Dt.Rows(i - 1)("选取") = False
                End If

            Next
        End If
    End Sub
    Public Sub OC_Dt_To_Dgv()
        ' Clearing the source first makes the grid rebuild its columns even when T_Dt is the same
        ' table object.
        T_Dgv.DataSource = Nothing
        T_Dgv.DataSource = T_Dt
        T_Dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        T_Dgv.AutoResizeRows(DataGridViewAutoSizeRowsMode.DisplayedCells)
        T_Dgv.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        T_Dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        T_Dgv.RowHeadersVisible = T_RowHeadersVisible '隐藏行头
        ' Grid column 0 maps to table column 0 because the grid columns are generated from T_Dt in
        ' table order.
        If T_Dt.Columns(0).ColumnName = "序号" Then
            T_Dgv.Columns(0).Frozen = True   '冻结序号列
        End If
        OC_Set_DGV_XhCol_Backcolor()
        ' Runs after AutoResizeColumns, so widths from the global table override the automatic
        ' widths for listed columns.
        OC_Set_DGV_Colwidth()
        OC_Set_DGV_Aliglim()
        OC_Set_DGV_CellFormat()
        OC_Set_Dgv_Col_DispFlag()
        SetDoubleBuffered()
        ' Runs after OC_Set_Dgv_Col_DispFlag, so 排序 and bkid stay hidden even if a display flag
        ' lists them.
        For I As Integer = T_Dgv.Columns.Count - 1 To 0 Step -1
            If T_Dgv.Columns(I).Name = "排序" Or T_Dgv.Columns(I).Name.ToUpper = "bkid".ToUpper Then
                T_Dgv.Columns(I).Visible = False
            End If
        Next
        If T_table_Name <> "" Then
            Dim t_col_order As Class_Col_Order = New Class_Col_Order(T_Dgv, T_table_Name)
            t_col_order.Read_table_dispmode()
        End If
        ' Row colors are applied only after all column changes.
        OC_Set_DGV_SumRow_Backcolor()
        T_Dgv.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize

        ' Both sides are uppercased before comparing, so each listed name matches regardless of
        ' case.
        For C As Integer = 0 To No_Sort_ColName.GetUpperBound(0)
            For I As Integer = 0 To T_Dgv.Columns.Count - 1
                If T_Dgv.Columns(I).Name.ToUpper = No_Sort_ColName(C).ToUpper Then
                    T_Dgv.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Each grid column takes its Visible value from the first matching entry in T_DGVCOL_name.
    ''' Columns not listed keep their current visibility, and empty arrays change nothing.
    ''' </summary>
    Public Sub OC_Set_Dgv_Col_DispFlag()
        Dim colname As String = ""
        For J As Integer = 0 To T_Dgv.Columns.Count - 1
            colname = T_Dgv.Columns(J).Name.ToUpper
            For I As Integer = 0 To T_DGVCOL_name.GetUpperBound(0)
                If colname = T_DGVCOL_name(I).ToUpper Then
                    T_Dgv.Columns(J).Visible = T_DGVCOL_DispFlag(I)
                    Exit For
                End If
            Next
        Next
    End Sub
    Private Sub OC_Set_DGV_XhCol_Backcolor()
        For I As Integer = 0 To T_Dgv.Columns.Count - 1
            ' Matches header text, not column Name, and colors only the first such column.
            If T_Dgv.Columns(I).HeaderCell.Value.ToString = "序号" Then
                T_Dgv.Columns(I).DefaultCellStyle.BackColor = XhCol_BackColor
                Exit Sub
            End If
        Next
    End Sub
    Sub OC_Set_DGV_SumRow_Backcolor()
        ' With no label column there is nothing to look up, and Cells.Item would fail on an empty
        ' name.
        If T_Sumcol_Text = "" Then Exit Sub
        ' Every row is checked, so both the 合计: row and each 小计: row get styled. Each styled row
        ' gets a new Font built from the grid's default font name and size.
        For I As Integer = T_Dgv.Rows.Count - 1 To 0 Step -1

            If T_Dgv.Rows(I).Cells.Item(T_Sumcol_Text).Value.ToString = "合计:" Then
                T_Dgv.Rows(I).DefaultCellStyle.BackColor = SumRow_BackColor
                T_Dgv.Rows(I).DefaultCellStyle.Font = New Font(T_Dgv.DefaultCellStyle.Font.Name, T_Dgv.DefaultCellStyle.Font.Size, FontStyle.Bold)
            End If
            If T_Dgv.Rows(I).Cells.Item(T_Sumcol_Text).Value.ToString = "小计:" Then
                T_Dgv.Rows(I).DefaultCellStyle.BackColor = XjRow_BackColor
                T_Dgv.Rows(I).DefaultCellStyle.Font = New Font(T_Dgv.DefaultCellStyle.Font.Name, T_Dgv.DefaultCellStyle.Font.Size, FontStyle.Regular)
            End If
        Next
    End Sub
    ''' <summary>
    ''' DoubleBuffered is a protected property of Control, so it is set through reflection with the
    ''' NonPublic and Instance flags to reduce redraw flicker.
    ''' </summary>
    Private Sub SetDoubleBuffered()
        '获取dataGridView1类型
        Dim dgvType As Type = T_Dgv.GetType()
        Dim GAttribute As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        GAttribute.SetValue(T_Dgv, True, Nothing)
    End Sub

    ''' <summary>
    ''' The uppercased header text is compared to ColName, and every matching column is colored, not
    ''' just the first.
    ''' </summary>
    Public Sub OC_Set_DGV_FgCol_Backcolor(ByVal ColName As String)
        Dim t_colname As String = ""
        For I As Integer = 0 To T_Dgv.ColumnCount - 1
            t_colname = T_Dgv.Columns(I).HeaderCell.Value.ToString.ToUpper
            If t_colname = ColName Then
                T_Dgv.Columns(I).DefaultCellStyle.BackColor = FgCol_BackColor
            End If
        Next
    End Sub
    ''' <summary>
    ''' Any header equal to a warehouse name in Mdl_填充.SysVal_Ck_Info, or to 所有仓库, is looked up as
    ''' 库存数量. All such columns therefore share one entry in the global column tables.
    ''' </summary>
    Private Function DgvColName_Proc(Dgvcolname As String) As String '将查询出库、销售发票等表格里面的仓库名称
        For i As Integer = 0 To Mdl_填充.SysVal_Ck_Info.GetUpperBound(0)
            If Dgvcolname = Mdl_填充.SysVal_Ck_Info(i).CkName Then
                Return "库存数量"
            End If
        Next
        If Dgvcolname = "所有仓库" Then
            Return "库存数量"
        Else
            Return Dgvcolname
        End If
    End Function
    ''' <summary>
    ''' Looks each header up in Mdl_全局变量.ColName among the first ColName_num entries and maps 左, 中
    ''' or 右 to a middle-left, center or right alignment for both cells and header.
    ''' </summary>
    Public Sub OC_Set_DGV_Aliglim() '对齐方式
        Dim colname As String = ""
        For I As Integer = 0 To T_Dgv.ColumnCount - 1
            colname = T_Dgv.Columns(I).HeaderCell.Value.ToString.ToUpper
            colname = DgvColName_Proc(colname)
            For J As Integer = 0 To ColName_num - 1
                If colname = Mdl_全局变量.ColName(J).ToUpper Then
                    Dim t_align As String = Mdl_全局变量.ColName_Alig(J)
                    If t_align = "左" Then
                        T_Dgv.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        T_Dgv.Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ' The jump skips the default alignment below. A matching entry with any
                        ' other alignment text does not leave the loop, so a later entry with the
                        ' same name can still apply.
                        GoTo 100
                    ElseIf t_align = "中" Then
                        T_Dgv.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        T_Dgv.Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        GoTo 100
                    ElseIf t_align = "右" Then
                        T_Dgv.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        T_Dgv.Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        GoTo 100
                    End If
                End If
            Next
            ' Reached when no entry matched with a known alignment: the column falls back to
            ' middle-left.
            T_Dgv.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft '左
            T_Dgv.Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
100:
        Next
    End Sub
    Public Sub OC_Set_DGV_CellFormat()   ' 单元格格式
        Dim colname As String = ""
        For I As Integer = 0 To T_Dgv.ColumnCount - 1
            colname = T_Dgv.Columns(I).HeaderCell.Value.ToString.ToUpper
            colname = DgvColName_Proc(colname)
            For J As Integer = 0 To ColName_num - 1
                If colname = Mdl_全局变量.ColName(J).ToUpper Then
                    ' An empty format leaves the column's existing Format unchanged. The loop
                    ' still stops at this first match, so later entries are never consulted.
                    If Mdl_全局变量.ColName_format(J) <> "" Then
                        T_Dgv.Columns(I).DefaultCellStyle.Format = Mdl_全局变量.ColName_format(J)
                    End If
                    Exit For
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Sets the width from the first matching entry of Mdl_全局变量.ColName_width. Unlisted columns
    ''' keep their auto-sized width.
    ''' </summary>
    Public Sub OC_Set_DGV_Colwidth()
        Dim colname As String = ""
        For I As Integer = 0 To T_Dgv.ColumnCount - 1
            colname = T_Dgv.Columns(I).HeaderCell.Value.ToString.ToUpper
            colname = DgvColName_Proc(colname)
            For J As Integer = 0 To ColName_num - 1
                If colname = Mdl_全局变量.ColName(J).ToUpper Then
                    T_Dgv.Columns(I).Width = Mdl_全局变量.ColName_width(J)
                    Exit For
                End If
            Next
        Next
    End Sub
    '删除合计行
    Public Sub OC_DT_del_SumRow(ByRef DT As DataTable)
        ' Removes only the first 合计: row. The Exit For is required because the loop bound is fixed
        ' at entry, and after RemoveAt the last index would be past the end.
        For I As Integer = 0 To DT.Rows.Count - 1
            If DT.Rows(I).Item(T_Sumcol_Text) = "合计:" Then
                DT.Rows.RemoveAt(I)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' '合计行的相关操作
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub OC_DT_Add_SumRow(Optional ByVal DoNotSum_Col_Name() As String = Nothing, _
                                Optional ByVal DoNotSum_Col_Val() As String = Nothing, _
                                Optional ByVal DecSum_Col_Name As String = "", _
                                Optional ByVal DecSum_Col_Val As String = "")
        ' The new row gets False or 0 in 停用, 库存提醒, 实际录单顺序 and bkid when those columns exist, so
        ' the sum row has values there instead of DBNull.
        Dim OK_DR As DataRow = T_Dt.NewRow
        If Check_Dt_ColName_Exist_Flag(T_Dt, "停用") = True Then OK_DR("停用") = False
        If Check_Dt_ColName_Exist_Flag(T_Dt, "库存提醒") = True Then OK_DR("库存提醒") = False
        If Check_Dt_ColName_Exist_Flag(T_Dt, "实际录单顺序") = True Then OK_DR("实际录单顺序") = 0
        OK_DR(T_Sumcol_Text) = "合计:"
        If Check_Dt_ColName_Exist_Flag(T_Dt, "bkid") = True Then OK_DR("bkid") = 0
        ' Accumulators start at 0, because DT_Row_sum_TO_Dr adds to them with += and -=, which
        ' cannot start from DBNull.
        For I As Integer = 0 To T_Sumcol_hjcols.GetUpperBound(0)
            OK_DR(T_Sumcol_hjcols(I)) = 0
        Next
        ' Deleted rows are skipped. Existing 小计: and 合计: rows are skipped inside DT_Row_sum_TO_Dr,
        ' so subtotals are not counted twice.
        For I As Integer = 0 To T_Dt.Rows.Count - 1
            If T_Dt.Rows(I).RowState = DataRowState.Deleted Then Continue For
            DT_Row_sum_TO_Dr(I, OK_DR, DoNotSum_Col_Name, DoNotSum_Col_Val, DecSum_Col_Name, DecSum_Col_Val)
        Next
        T_Dt.Rows.Add(OK_DR)
        ' The sum row is the last row when 排序 is rebuilt, so it receives 1 and sorts after
        ' everything else.
        OC_DT_ADD_SortCol()
    End Sub
    ''' <summary>
    ''' Treats the last row as the sum row. For every earlier row whose DecSum_Col_Name equals
    ''' DecSum_Col_Val, it subtracts that row's Comput_Col_Name value. With a sum of 10 and one
    ''' matching row holding 3, the sum row ends at 7.
    ''' </summary>
    Public Sub OC_DT_SumRow_DecColVal(ByVal DecSum_Col_Name As String, _
                                  ByVal DecSum_Col_Val As String, _
                                  ByVal Comput_Col_Name As String)
        If T_Sumcol_Text = "" Then Exit Sub
        If Check_Dt_ColName_Exist_Flag(T_Dt, T_Sumcol_Text) = False Then Exit Sub
        With T_Dt
            ' With one row or none there is no row to subtract besides the sum row itself.
            If .Rows.Count <= 1 Then Exit Sub
            For i As Integer = 0 To .Rows.Count - 2
                If .Rows(i)(DecSum_Col_Name) = DecSum_Col_Val Then
                    With .Rows(.Rows.Count - 1)
                        .Item(Comput_Col_Name) -= T_Dt.Rows(i)(Comput_Col_Name)
                    End With

                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' DT表中按一个字段删除重复行，并将相关的数字字段汇总起来
    ''' </summary>
    ''' <param name="Col_Name"></param>
    ''' <param name="hb_sum_col_name"></param>
    ''' <remarks></remarks>
    Public Sub OC_DT_del_samp_Row(ByVal Col_Name As String,
                                  ByVal hb_sum_col_name() As String)
        Dim str As String = "", str1 As String = ""
        For I As Integer = 0 To T_Dt.Rows.Count - 2
            ' VB fixes For bounds at loop entry, so after removals the index can pass the shrunken
            ' row count. These checks end the loop instead.
            If I > T_Dt.Rows.Count - 1 Then
                Exit For
            End If
            str = T_Dt.Rows(I).Item(Col_Name).ToString
            For P As Integer = I + 1 To T_Dt.Rows.Count - 1
                If P > T_Dt.Rows.Count - 1 Then
                    Exit For
                End If
                str1 = T_Dt.Rows(P).Item(Col_Name).ToString
                If str = str1 Then
                    If Not IsNothing(hb_sum_col_name) Then
                        For a As Integer = 0 To hb_sum_col_name.GetUpperBound(0)
                            T_Dt.Rows(I).Item(hb_sum_col_name(a)) = OC_DbFiledVal_Ret_DecimalVal(T_Dt.Rows(I).Item(hb_sum_col_name(a))) + OC_DbFiledVal_Ret_DecimalVal(T_Dt.Rows(P).Item(hb_sum_col_name(a)))
                        Next
                    End If
                    ' After RemoveAt the next row moves into index P. Decrementing P makes the
                    ' loop re-check that index. Example: keys A,B,A,A with amounts 1,2,3,4 give
                    ' A=8 and B=2.
                    T_Dt.Rows.RemoveAt(P)
                    P -= 1
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Expects rows already grouped by the T_Sumcol_Text column. It walks them, accumulating into
    ''' OK_DR, inserts a subtotal row before the first row of each new group, and appends the final
    ''' group's subtotal.
    ''' </summary>
    Public Sub OC_DT_Add_xjRow(ByVal Disp_insertrow_name_FLag As Boolean,
                               Optional ByVal DoNotSum_Col_Name() As String = Nothing,
                               Optional ByVal DoNotSum_Col_Val() As String = Nothing,
                               Optional ByVal DecSum_Col_Name As String = "",
                               Optional ByVal DecSum_Col_Val As String = "")
        Dim OK_DR As DataRow = T_Dt.NewRow
        ' end_p tracks the last data row and grows with each insertion. With no rows the loop
        ' exits at once, and the row appended at the end is the blank row created here.
        Dim bg_P As Integer = 0, end_p As Integer = T_Dt.Rows.Count - 1
        Dim mainstr As String = ""
        For r As Integer = 0 To Integer.MaxValue
            If r > end_p Then Exit For
            If r = 0 Then
                mainstr = OC_DbFiledVal_Ret_StrVal(T_Dt.Rows(r).Item(T_Sumcol_Text))
                '加一个小计的行
                OK_DR = T_Dt.NewRow
                For I As Integer = 0 To T_Sumcol_hjcols.GetUpperBound(0)
                    OK_DR(T_Sumcol_hjcols(I)) = 0
                Next
                ' When Disp_insertrow_name_FLag is True, the subtotal carries the group's own
                ' value instead of 小计:.
                OK_DR(T_Sumcol_Text) = IIf(Disp_insertrow_name_FLag = False, "小计:", mainstr)
            End If
            If mainstr <> T_Dt.Rows(r).Item(T_Sumcol_Text).ToString Then
                '加一个小计的行
                mainstr = T_Dt.Rows(r).Item(T_Sumcol_Text).ToString
                ' The finished subtotal goes in at r, pushing the new group's first row to r+1.
                ' Continue For then advances r to that row, which now matches mainstr and gets
                ' summed. Example: A,A,B with 1,2,5 becomes A,A,小计: 3,B,小计: 5.
                T_Dt.Rows.InsertAt(OK_DR, r)
                end_p += 1
                OK_DR = T_Dt.NewRow
                For I As Integer = 0 To T_Sumcol_hjcols.GetUpperBound(0)
                    OK_DR(T_Sumcol_hjcols(I)) = 0
                Next
                OK_DR(T_Sumcol_Text) = IIf(Disp_insertrow_name_FLag = False, "小计:", mainstr)
                Continue For
            End If
            DT_Row_sum_TO_Dr(r, OK_DR, DoNotSum_Col_Name, DoNotSum_Col_Val, DecSum_Col_Name, DecSum_Col_Val)
        Next
        '最后在最下面加一行
        T_Dt.Rows.InsertAt(OK_DR, T_Dt.Rows.Count)
    End Sub

    ''' <summary>
    ''' Adds row r's value for each T_Sumcol_hjcols column into dr. A value is subtracted instead
    ''' when DecSum_Col_Name matches DecSum_Col_Val, and skipped when any DoNotSum_Col_Name(J)
    ''' column equals DoNotSum_Col_Val(J); both checks ignore case. With dr at 50 and a row value of
    ''' 20, dr becomes 70, or 30 on a DecSum match.
    ''' </summary>
    Private Sub DT_Row_sum_TO_Dr(ByVal r As Integer, ByVal dr As DataRow, Optional ByVal DoNotSum_Col_Name() As String = Nothing, _
                                 Optional ByVal DoNotSum_Col_Val() As String = Nothing, _
                                 Optional ByVal DecSum_Col_Name As String = "", _
                                 Optional ByVal DecSum_Col_Val As String = "")
        For I As Integer = 0 To T_Sumcol_hjcols.GetUpperBound(0)
            ' DBNull values are skipped per column, so a missing amount adds nothing.
            If IsDBNull(T_Dt.Rows(r).Item(T_Sumcol_hjcols(I))) Then Continue For
            ' Existing 小计: or 合计: rows contribute nothing: Exit For leaves the whole column loop
            ' for that row.
            If T_Dt.Rows(r).Item(T_Sumcol_Text).ToString = "小计:" Then Exit For
            If T_Dt.Rows(r).Item(T_Sumcol_Text).ToString = "合计:" Then Exit For
            ' The two DoNotSum arrays are parallel and must have the same length. The check
            ' depends only on the row, so it gives the same result for every column.
            If Not IsNothing(DoNotSum_Col_Name) Then
                For J As Integer = 0 To DoNotSum_Col_Name.GetUpperBound(0)
                    If T_Dt.Rows(r).Item(DoNotSum_Col_Name(J)).ToString.ToUpper = DoNotSum_Col_Val(J).ToUpper Then
                        GoTo 1000
                    End If
                Next
            End If
            If DecSum_Col_Name <> "" Then
                If T_Dt.Rows(r).Item(DecSum_Col_Name).ToString.ToUpper = DecSum_Col_Val.ToUpper Then
                    dr.Item(T_Sumcol_hjcols(I)) -= T_Dt.Rows(r).Item(T_Sumcol_hjcols(I))  '减
                    GoTo 1000
                End If
            End If
            dr.Item(T_Sumcol_hjcols(I)) += T_Dt.Rows(r).Item(T_Sumcol_hjcols(I))  '加
1000:
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds 排序 with 0 in each live row except the last, which gets 1. It is called right after
    ''' the sum row is added, so that last row exists.
    ''' </summary>
    Private Sub OC_DT_ADD_SortCol()
        Dim FLag As Boolean = Check_Dt_ColName_Exist_Flag(T_Dt, "排序")
        If FLag = True Then
            T_Dt.Columns.Remove("排序")
        End If
        T_Dt.Columns.Add("排序", GetType(Integer))
        For i As Integer = 0 To T_Dt.Rows.Count - 2
            FLag = T_Dt.Rows(i).RowState = DataRowState.Deleted    '删除flag
            If FLag = True Then
            Else
                T_Dt.Rows(i)("排序") = 0
            End If
        Next
        T_Dt.Rows(T_Dt.Rows.Count - 1)("排序") = 1
    End Sub

    Public Sub DGVColumnHeaderMouseClick(ByVal T_ColIndex As Integer)
        ' -1 is not a column index, so sorting is skipped and only the renumbering below runs.
        If T_ColIndex <> -1 Then
            For i As Integer = 0 To No_Sort_ColName.GetUpperBound(0)
                ' Clicking a no-sort column only makes it NotSortable and returns before the
                ' renumbering.
                If T_Dgv.Columns(T_ColIndex).Name.ToString = No_Sort_ColName(i).ToUpper Then
                    T_Dgv.Columns(T_ColIndex).SortMode = DataGridViewColumnSortMode.NotSortable
                    Exit Sub
                End If
            Next
            ' Sorting on 排序 first keeps the row marked 1 at the bottom. When 排序 does not exist,
            ' the expression throws and the catch sorts by the clicked column alone.
            Try
                T_Dt.DefaultView.Sort = " 排序 ASC, " + T_Dgv.Columns(T_ColIndex).Name.ToString + " " + m_order
            Catch ex As Exception
                T_Dt.DefaultView.Sort = T_Dgv.Columns(T_ColIndex).Name.ToString + " " + m_order
            End Try
            If m_order = " ASC " Then
                m_order = " Desc "
            Else
                m_order = " ASC "
            End If
            ' Reapplied so the highlighted rows follow the sum rows to their new positions after
            ' sorting.
            OC_Set_DGV_SumRow_Backcolor()
        End If
        Dim lastrow As Integer
        ' When a label column is set, the last grid row is taken to be the sum row and left
        ' unnumbered. With 5 rows, rows 0..3 get 1..4.
        If T_Sumcol_Text = "" Then
            lastrow = T_Dgv.Rows.Count - 1
        Else
            lastrow = T_Dgv.Rows.Count - 2
        End If
        If Check_DGV_ColName_Exist_Flag(T_Dgv, "序号") = True Then
            For i As Integer = 0 To lastrow
                T_Dgv.Rows(i).Cells("序号").Value = i + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' -1 turns sorting off for every column. Any other value affects only that index, and an index
    ''' out of range changes nothing.
    ''' </summary>
    Public Sub OC_Close_DGV_Sort(Optional ByVal ColIndex As Integer = -1)
        If ColIndex = -1 Then
            For i As Integer = 0 To T_Dgv.Columns.Count - 1
                T_Dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Else
            For i As Integer = 0 To T_Dgv.Columns.Count - 1
                If i = ColIndex Then
                    T_Dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    Exit Sub
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Colors rows whose status cell equals YwDj_Zt.ZFDJ. Other rows keep whatever color they
    ''' already had.
    ''' </summary>
    Public Sub Set_Dgv_djzt_ZFDJ_Color(ByVal colname As String) 'dj_zt
        For I As Integer = 0 To T_Dgv.Rows.Count - 1
            If T_Dgv.Rows(I).Cells(colname).Value.ToString = YwDj_Zt.ZFDJ Then
                T_Dgv.Rows(I).DefaultCellStyle.BackColor = Mdl_全局常量.Con_Color_Zfdj
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets the foreground color only on rows whose cell reads 退货. Other rows are left as they are.
    ''' </summary>
    Public Sub Set_Dgv_djzt_ThDJ_Color(ByVal colname As String) 'dj_zt
        For I As Integer = 0 To T_Dgv.Rows.Count - 1
            If T_Dgv.Rows(I).Cells(colname).Value.ToString = "退货" Then
                T_Dgv.Rows(I).DefaultCellStyle.ForeColor = Mdl_全局常量.Con_Color_THdj_Forecolor
            End If
        Next
    End Sub
    Public Sub DgvRow_Row_Set_Color(ByVal dr As DataGridViewRow, ByVal ColName As String)
        If dr Is Nothing Then Exit Sub
        Dim t_value As Decimal
        ' Non-numeric values count as 0. "-3" gives Row_Color_Fsl, while "" and "5" give
        ' Row_Color_Zsl.
        If IsNumeric(dr.Cells(ColName).Value) Then
            t_value = CDec(dr.Cells(ColName).Value)
        Else
            t_value = 0
        End If
        Dim t_color As Color
        If t_value < 0 Then
            t_color = Mdl_全局常量.Row_Color_Fsl
        Else
            t_color = Mdl_全局常量.Row_Color_Zsl
        End If
        dr.DefaultCellStyle.ForeColor = t_color
    End Sub

    ''' <summary>
    ''' 删除与所有指定值都不相等的行
    ''' </summary>
    ''' <param name="DT"></param>
    ''' <param name="colname"></param>
    ''' <param name="check_val_arr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DT_del_colname_not_val_row(ByRef DT As DataTable, ByVal colname As String, ByVal check_val_arr() As String) As Boolean
        Dim row_val As String
        ' Runs backwards so RemoveAt does not shift rows still to be visited. Values match
        ' ignoring case, and the function always returns True.
        For I As Integer = DT.Rows.Count - 1 To 0 Step -1
            row_val = DT.Rows(I).Item(colname).ToString
            Dim flag As Boolean = False
            ' An empty check_val_arr leaves flag False for every row, so every row is removed.
            For J As Integer = 0 To check_val_arr.GetUpperBound(0)
                If row_val = check_val_arr(J) Then
                    flag = True
                Else

                End If
            Next
            If flag = False Then
                DT.Rows.RemoveAt(I)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' 连续几行有相同的col值相加，删除相加的行，不连续的不处理
    ''' </summary>
    ''' <param name="DT"></param>
    ''' <param name="check_colname_arr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DT_colname_val_samp_add(ByRef DT As DataTable, ByVal check_colname_arr() As String) As Boolean
        ' Merges every later row whose key columns all equal row I's into row I, adjacent or not,
        ' then deletes the merged rows. A Nothing array leaves DT unchanged.
        If IsNothing(check_colname_arr) Then
            Return True
        End If
        Dim isequal As Boolean
        ' Helper marker column: "" for kept rows and "y" for rows merged away. DT must not already
        ' have a column named f.
        DT.Columns.Add("f", GetType(String))
        For I As Integer = 0 To DT.Rows.Count - 1
            DT.Rows(I).Item("f") = ""
        Next
        ' ReadOnly is cleared so the summed values can be written back into row I.
        For I As Integer = 0 To DT.Columns.Count - 1
            DT.Columns(I).ReadOnly = False
        Next
        For I As Integer = 0 To DT.Rows.Count - 2
            If DT.Rows(I).Item("f") = "y" Then Continue For
            For J As Integer = I + 1 To DT.Rows.Count - 1
                If DT.Rows(J).Item("f") = "y" Then Continue For
                isequal = True
                For II As Integer = 0 To check_colname_arr.GetUpperBound(0)
                    ' Comparison is on the raw objects, late bound, and stops at the first key
                    ' column that differs.
                    If DT.Rows(I).Item(check_colname_arr(II)) <> DT.Rows(J).Item(check_colname_arr(II)) Then
                        isequal = False
                        Exit For
                    End If
                Next
                If isequal = True Then
                    For p As Integer = 0 To DT.Columns.Count - 1
                        Dim iskey As Boolean = False
                        For II As Integer = 0 To check_colname_arr.GetUpperBound(0)
                            If DT.Columns(check_colname_arr(II)).Ordinal = p Then iskey = True
                        Next
                        If iskey Then Continue For
                        Console.WriteLine(DT.Columns(p).DataType.ToString)
                        ' Only Int64, Decimal and Int32 columns are added. Any other type,
                        ' including the String column f, keeps row I's value. Example: keys X,Y,X
                        ' with Int32 amounts 2,1,3 leave X=5 and Y=1.
                        Select Case DT.Columns(p).DataType
                            Case GetType(System.Int64)
                                DT.Rows(I).Item(p) = OC_DbFiledVal_Ret_LongVal(DT.Rows(I).Item(p)) + OC_DbFiledVal_Ret_LongVal(DT.Rows(J).Item(p))
                            Case GetType(System.Decimal)
                                DT.Rows(I).Item(p) = OC_DbFiledVal_Ret_DecimalVal(DT.Rows(I).Item(p)) + OC_DbFiledVal_Ret_DecimalVal(DT.Rows(J).Item(p))
                            Case GetType(System.Int32)
                                DT.Rows(I).Item(p) = OC_DbFiledVal_Ret_IntegetVal(DT.Rows(I).Item(p)) + OC_DbFiledVal_Ret_IntegetVal(DT.Rows(J).Item(p))
                            Case Else

                        End Select
                    Next
                    DT.Rows(J).Item("f") = "y"
                Else
                    Continue For
                End If
            Next
        Next
        ' Keeps only rows whose f is still "", then removes the helper column so DT returns to its
        ' original columns.
        DT_del_colname_not_val_row(DT, "f", {""})
        DT.Columns.Remove("f")
        Return True
    End Function

End Class
