' Builds a checking form where items are entered by bkid into an editable grid and their
' quantities are then compared with a source grid handed to the constructor. Entries come from the
' shared Ret_Input_Val array through 批量增加行 and Add_row, which fetches item details by SQL and
' either appends a row to Dt or, through check_samp_sp and Add_SL, adds the quantity to a row
' already holding the same bkid. After every change re_cmp_hjsl recomputes the quantity total
' shown in lbhjsl. hd matches the two grids by bkid and passes three result tables to
' frmdj_hd_report. Dgv_init must run before any rows are added, because it creates Dt and binds it
' to DGV.
Option Compare Text
Imports System.Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Public Class frmdj_hd
    ''' <summary>
    ''' One item in a check result: soudgv_sl holds the quantity from the source grid, dgv_sl the
    ''' quantity entered here, and row_index the row of whichever grid the entry was read from.
    ''' </summary>
    Structure info
        Dim bkid As Long
        Dim txm As String
        Dim mc As String
        Dim dw As String
        Dim dj As Decimal
        Dim row_index As Integer
        Dim soudgv_sl As Decimal
        Dim dgv_sl As Decimal
    End Structure
    ''' <summary>
    ''' Used here only to colour the editable columns once Dgv_init has set them.
    ''' </summary>
    Dim YwDjTable As New Class_Ywdj_Table
    ''' <summary>
    ''' The four arrays are parallel, one slot per column. Dgv_init fills 13 slots and trims the
    ''' name, type and display-flag arrays to that size, so their upper bound equals the last column
    ''' index.
    ''' </summary>
    Private DGVCOL_name(100) As String          '表格列定义
    Private DGVCOL_Type(100) As Type            '表格列定义
    Private DGVCOL_DispFlag(100) As Boolean     '表格列定义
    Private DGVCOL_Sort(100) As String          '表格列定义
    ''' <summary>
    ''' Binds Dt to DGV in Dgv_init, and Del_Row also uses it to renumber 序号 after deleting.
    ''' </summary>
    Dim Class_Dgv As New Class_SQLRD_DT_DGV     '定义DATATABLE类型的数据库操作变量
    Private SqlStr As New System.Text.StringBuilder
    ''' <summary>
    ''' Table behind DGV. Dgv_init replaces it with an empty one, so re-running Dgv_init discards
    ''' every entered row.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Sp As New Class_SP
    Dim Item_Type As String = "商品"
    ''' <summary>
    ''' Set only by the constructor. hd reads its bkid, 条形码, 品名, 单位, 单价 and 数量 cells, so the source
    ''' grid must have those columns.
    ''' </summary>
    Dim soudgv As DataGridView = Nothing    '数据来源
    ''' <summary>
    ''' 表格初始化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Dgv_init()
        ' Col indexes all four arrays together. After the last definition it is 12, so 13 columns
        ' (0 to 12) are defined.
        Dim Col As Integer = 0
        DGVCOL_name(Col) = "序号" : DGVCOL_Type(Col) = GetType(Integer) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "选取" : DGVCOL_Type(Col) = GetType(Boolean) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        ' Hidden from display but kept in the table, because check_samp_sp, hd and the reader
        ' mapping in Add_row all find rows by this column name.
        DGVCOL_name(Col) = "bkid" : DGVCOL_Type(Col) = GetType(Long) : DGVCOL_DispFlag(Col) = False : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "条形码" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "品名" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "单位" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "单价" : DGVCOL_Type(Col) = GetType(Decimal) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "数量" : DGVCOL_Type(Col) = GetType(Decimal) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "类别" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "出版社" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "版次" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "著作" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        Col += 1
        DGVCOL_name(Col) = "译者" : DGVCOL_Type(Col) = GetType(String) : DGVCOL_DispFlag(Col) = True : DGVCOL_Sort(Col) = ""
        '-------------------------------------------------
        ReDim Preserve DGVCOL_name(Col)     '表格列定义
        ' Shrinking to Col keeps the GetUpperBound loop below from adding 101 columns. Without it
        ' the table would get empty-named slots.
        ReDim Preserve DGVCOL_Type(Col)     '表格列定义
        ReDim Preserve DGVCOL_DispFlag(Col) '表格列定义
        '-------------------------------------------------
        Dt = New DataTable
        ' Column order in Dt follows array order, so 序号 is column 0, the cell Add_row makes
        ' current.
        For Col = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(Col), DGVCOL_Type(Col))
        Next Col
        ' Table, grid, column names and display flags are all set on Class_Dgv before OC_Dt_To_Dgv
        ' runs, since that call is handed these settings.
        With Class_Dgv
            .T_Add_NO = True
            .T_Dgv = DGV
            .T_Dt = Dt
            .T_RowHeadersVisible = True
            .T_SQLreader = Nothing
            .T_Sumcol_hjcols = New String() {}
            .T_Sumcol_Text = ""
            .T_table_Name = Me.Name & "." & DGV.Name
            .T_DGVCOL_name = Get_DGVCOL_Name
            .T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
            .OC_Dt_To_Dgv()
        End With
        ' The grid as a whole is opened for editing, and then every column except 数量 is closed
        ' again, so the user can type only quantities.
        DGV.ReadOnly = False
        '表格排序模式,在标题行单击时,不按指定列排序
        For i = 0 To DGV.Columns.Count - 1
            DGV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For kk = 0 To DGV.Columns.Count - 1
            Dim str As String = DGV.Columns(kk).Name
            Select Case str
                Case "数量"
                    DGV.Columns(kk).ReadOnly = False
                Case Else
                    DGV.Columns(kk).ReadOnly = True
            End Select
        Next kk
        ' Runs after the ReadOnly flags are final.
        YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
    End Sub
    ''' <summary>
    ''' 控件初始化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub clear_val()
        ' The grid must exist before the input control is configured and the total computed. On an
        ' empty grid the total is 0.
        Dgv_init()  '表格初始化
        UC_input_key1.Set_Windows_state(Mdl_全局变量.YwDj_Type.Dj_hd) '设置父窗体的按钮功能状态
        UC_input_key1.Set_DGV_name(Me.Name & ".核对") '设置父窗体的窗体名称及单据内码（主键列）
        re_cmp_hjsl()   '重新合计数量
    End Sub
    ''' <summary>
    ''' 表格类定义
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            ' Returns the field's own array reference, so callers see the trimmed 13-element array
            ' only after Dgv_init has run.
            Return DGVCOL_name
        End Get
    End Property
    ''' <summary>
    ''' 表格列显示标志
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property
    ''' <summary>
    ''' 写入数据完毕后跳转到表格
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UC_input_key1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UC_input_key1.KeyDown
        '-------------------------------------------------------------------------------------------------
        If UC_input_key1.txtbhtm.Text = "" Then
            ' With an empty code box, a first Ret_Input_Val entry whose Bkid is 0 means nothing
            ' was looked up, so no batch is started. Otherwise every entry is added without the
            ' progress window or error report.
            If Ret_Input_Val(0).Bkid = 0 Then
                Exit Sub
            End If
        End If
        批量增加行(False)
        '-------------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' 批量增加行
    ''' </summary>
    ''' <param name="Prompt_Flag"></param>
    ''' <remarks></remarks>
    Public Sub 批量增加行(ByVal Prompt_Flag As Boolean)
        ' Keeps the array reference and assigns it back after InData_Err_Init, so the loop walks
        ' the same entries even if that call reassigns Ret_Input_Val.
        Dim Ret_Input_Val1(0) As _Ret_Input_Val
        Ret_Input_Val1 = Ret_Input_Val
        ' Progress range runs from 1 to the entry count. For example, 5 entries give an upper
        ' bound of 4 and a maximum of 5. The window is shown only when Prompt_Flag is True.
        Dim frmproc As New frmproc_in(1, Ret_Input_Val.GetUpperBound(0) + 1)
        If Prompt_Flag = True Then
            frmproc.Show(Me)
        End If
        Dim i As Integer
        '-------------------------------------------------------------------------------------------------
        MyInData.Mdl_导入数据.InData_Err_Init()
        '-------------------------------------------------------------------------------------------------
        Ret_Input_Val = Ret_Input_Val1
        For i = 0 To Ret_Input_Val.GetUpperBound(0)
            '-------------------------------------------------------------------------------------------------
            If frmproc.Get_End_Flag = True Then
                Exit For
            End If
            frmproc.Add_1()
            ' Lets the progress window repaint and react to its end request between entries.
            System.Windows.Forms.Application.DoEvents()
            ' Only the last entry gets True for Disp_xsjr_Flag. A failed entry is logged with its
            ' source text and its 1-based position, so the third entry is logged as 3.
            If Add_row(Ret_Input_Val(i), False, IIf(i = Ret_Input_Val.GetUpperBound(0), True, False), True) = False Then
                MyInData.Mdl_导入数据.InData_Err_AddRec(Ret_Input_Val(i).Sou_Text, i + 1)
            End If
            '-------------------------------------------------------------------------------------------------
        Next i
        '-------------------------------------------------------------------------------------------------
        frmproc.Dispose()
        ' Scrolls so that the most recently added row is visible.
        If DGV.Rows.Count > 0 Then
            DGV.FirstDisplayedScrollingRowIndex = DGV.Rows.Count - 1
        End If
        ' A loop that runs to the end leaves i one past the upper bound (5 entries leave i = 5),
        ' so it is clamped to 4. After an early exit, i stays at the index where the loop stopped.
        If i > Ret_Input_Val.GetUpperBound(0) Then
            i = Ret_Input_Val.GetUpperBound(0)
        End If
        If Prompt_Flag = True Then
            '-------------------------------------------------------------------------------------------------
            MyInData.Mdl_导入数据.InData_Err_Disp_Report(i, "")
        End If
    End Sub
    ''' <summary>
    ''' 写入数据,写入完毕后返回到UC_input_key1 padding控件
    ''' </summary>
    ''' <param name="Add_Row_Field"></param>
    ''' <param name="Load_Dj_Flag"></param>
    ''' <param name="Disp_xsjr_Flag"></param>
    ''' <param name="sysrec_Flag"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Add_row(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val, ByVal Load_Dj_Flag As Boolean, ByVal Disp_xsjr_Flag As Boolean, ByVal sysrec_Flag As Boolean) As Boolean
        ' A Bkid of 0 carries no item, so the entry fails and the batch records it as an error.
        If Add_Row_Field.Bkid = 0 Then
            Add_row = False
            Exit Function
        End If
        '-------------------------------------------------------------------------------------------------
        Dim kcsl As Decimal = 0
        Dim kcrksl As Decimal = 0
        ' Quantities above OC_Max_Val are refused with a message before any database access.
        If Add_Row_Field.sl > Mdl_全局常量.OC_Max_Val Then
            MessageBox.Show("录入的数量:【" & Add_Row_Field.sl.ToString & "】值太大!")
            Add_row = False
            Exit Function
        End If
        '-------------------------------------------------------------------------------------------------
        Me.Cursor = Cursors.WaitCursor()
        Dim sp As New Class_SP
        Dim objReader As OleDbDataReader = Nothing
        '-------------------------------------------------------------------------------------------------
        Try
            '-------------------------------------------------------------------------------------------------
            CNmain.RunSql(filed_SP_Get_SQLSTR(Add_Row_Field.Bkid, "", ""), objReader)
            ' No row for this bkid means the item does not exist, so the entry fails.
            If objReader.HasRows = False Then
                If Not (IsNothing(objReader)) Then
                    objReader.Close()
                End If
                Me.Cursor = Cursors.Default()
                Add_row = False
                Exit Function
            End If
            objReader.Read()
            '-------------------------------------------------------------------------------------------------
            Select Case check_samp_sp(Add_Row_Field)
                Case 1
                    Return True
                Case 2
                    Return True
                Case 3

                Case 4
                    Return False
                Case 0

            End Select
            '-------------------------------------------------------------------------------------------------
            Dim newrowx As DataRow = Dt.NewRow()
            '-------------------------------------------------------------------------------------------------
            newrowx("序号") = Dt.Rows.Count + 1
            newrowx("bkid") = OC_DbFiledVal_Ret_StrVal(objReader("bkid"))
            newrowx("条形码") = OC_DbFiledVal_Ret_StrVal(objReader("条形码"))
            newrowx("品名") = OC_DbFiledVal_Ret_StrVal(objReader("品名"))
            newrowx("类别") = OC_DbFiledVal_Ret_StrVal(objReader("类别"))
            newrowx("单位") = OC_DbFiledVal_Ret_StrVal(objReader("单位"))
            newrowx("单价") = OC_DbFiledVal_Ret_DecimalVal(objReader("单价"))
            newrowx("出版社") = OC_DbFiledVal_Ret_StrVal(objReader("出版社"))
            newrowx("版次") = OC_DbFiledVal_Ret_StrVal(objReader("版次"))
            newrowx("著作") = OC_DbFiledVal_Ret_StrVal(objReader("著作"))
            newrowx("译者") = OC_DbFiledVal_Ret_StrVal(objReader("译者"))
            '-------------------------------------------------------------------------------------------------
            newrowx("数量") = Add_Row_Field.sl
            ' New rows start unticked, so Del_Row does not remove them unless the user ticks them.
            newrowx("选取") = False
            '-------------------------------------------------------------------------------------------------
            Dt.Rows.Add(newrowx)
            ' After the append the total is recomputed and the current cell moves to the new last
            ' row, so the next entry shows at the bottom.
            DGV.DataSource = Dt
            re_cmp_hjsl()   '重新合计数量
            If DGV.RowCount > 0 Then
                DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            End If
            Return True
        Catch ex As Exception
            ' Any failure while building the row is reported and returns False, which the batch
            ' logs against the entry.
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default()
            ' Runs on every exit from the Try, including the early Returns from the Select, so the
            ' reader is always closed once it has been opened.
            If Not (IsNothing(objReader)) Then
                objReader.Close()
            End If
            '--------------------------------------------------------------
        End Try

        '-------------------------------------------------------------------------------------------------
    End Function
    ''' <summary>
    ''' Scans the grid from the bottom for a row with the same bkid. On a match it tells
    ''' UC_input_key1 the mode, adds the new quantity to that row and returns 1. With no match it
    ''' returns 0 and changes nothing.
    ''' </summary>
    Private Function check_samp_sp(ByVal Add_Row_Field As Mdl_全局变量._Ret_Input_Val) As Integer
        Dim i As Integer
        Dim Add_Row_Sp_mode As Integer = 0 ' 0系统单据 1手工单据
        For i = DGV.Rows.Count - 1 To 0 Step -1 '  检查是不是相同的货品存在
            If DGV.Rows(i).Cells("bkid").Value = Add_Row_Field.Bkid Then
                Add_Row_Sp_mode = 1 '  完全相同的货品 1
                UC_input_key1.Set_SampSp_Proc_Mode(Add_Row_Sp_mode)
                Exit For
            End If
        Next
        ' A downward For that finds nothing ends with i at -1. With 3 rows it checks 2, 1 and 0,
        ' then stops at -1, which serves as the not-found signal.
        If i < 0 Then
            Return 0
        End If
        ' The merge happens here, so Add_row must not append a row when it gets 1.
        Add_SL(i, Add_Row_Field.sl)
        Return Add_Row_Sp_mode


    End Function
    ''' <summary>
    ''' Adds to the existing 数量 cell: 2 already entered plus 3 scanned gives 5. The total label is
    ''' then refreshed.
    ''' </summary>
    Private Sub Add_SL(ByVal r As Integer, ByVal Add_SL As Decimal)
        Dim old_sl As Decimal = 0
        old_sl = DGV.Rows(r).Cells("数量").Value
        DGV.Rows(r).Cells("数量").Value = DGV.Rows(r).Cells("数量").Value + Add_SL
        re_cmp_hjsl() '重新合计数量
    End Sub
    ''' <summary>
    ''' Sums the formatted 数量 text of every grid row, converting each through
    ''' OC_DbFiledVal_Ret_DecimalVal. Each path that changes rows or quantities calls this
    ''' afterwards, so the label matches the grid.
    ''' </summary>
    Private Sub re_cmp_hjsl()
        Dim hjsl As Decimal = 0
        For Each r As DataGridViewRow In DGV.Rows
            hjsl += OC_DbFiledVal_Ret_DecimalVal(r.Cells("数量").FormattedValue)
        Next r
        lbhjsl.Text = hjsl.ToString(Mdl_全局变量.OC_format_Num)
    End Sub
    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncls.Click
        ' A fresh Dt drops all entered rows, and the total then falls to 0.
        Dgv_init() '表格初始化
        re_cmp_hjsl()   '重新合计数量
    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btndelrow.Click
        Del_Row()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes every ticked row. If none is ticked it removes the
    ''' current row instead. On any removal it renumbers 序号; otherwise it tells the user nothing is
    ''' selected. The total is refreshed in every case past the confirmation.
    ''' </summary>
    Private Sub Del_Row()
        '-------------------------------------------------------------------------------------------------
        Dim i As Integer
        If MessageBox.Show("您确认要删除表格中选取的行吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------------------
        Dim Del_flag As Boolean = False
        ' Removing from the bottom up keeps the indexes of rows not yet visited valid as rows
        ' disappear.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            '-------------------------------------------------------------------------------------------------
            If MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(i).Cells("选取").Value) = True Then
                '-------------------------------------------------------------------------------------------------
                DGV.Rows.RemoveAt(i)
                Del_flag = True
            End If
        Next i
        ' The current row is used as a fallback only when nothing was ticked, so ticked rows take
        ' priority.
        If Del_flag = False Then
            If DGV.CurrentRow Is Nothing = False Then
                DGV.Rows.Remove(DGV.CurrentRow)
                Del_flag = True
            End If
        End If
        If Del_flag = True Then
            Class_Dgv.OC_Dgv_XH_rewrite()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
        re_cmp_hjsl()   '重新合计数量
    End Sub
    ''' <summary>
    ''' 窗口加载
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmdj_hd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clear_val() '初始化窗口变量,打开时间,记时等
    End Sub
    ''' <summary>
    ''' 鼠标右键菜单事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub
    ''' <summary>
    ''' 单元格选择时,如该行为快速录入卡生成的记录,调用窗口显示卡信息
    ''' </summary>
    ''' <param name="sender">触发事件的控件</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' A header click gives index -1, which has no cell to toggle.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If e.ColumnIndex < 0 Then
            Exit Sub
        End If
        '-------------------------------------------------------------------------------------------------
        If DGV.Columns(e.ColumnIndex).Name = "选取" Then
            ' An empty 选取 cell counts as unticked, so the first click sets it to True. Later
            ' clicks flip the value.
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) = True Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
            End If
        End If
        '-------------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' 打印
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim frmrpt As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品核对", "")
        ' Goes on only if the print form is still usable after construction.
        If frmrpt Is Nothing OrElse frmrpt.IsDisposed Then Exit Sub
        frmrpt.ShowDialog()
        frmrpt.Dispose()
    End Sub
    ''' <summary>
    ''' 设置表格
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frmrpt As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        '设置窗口菜单左上点为鼠标指针位置
        frmrpt.Left = Control.MousePosition.X
        frmrpt.Top = Control.MousePosition.Y
        frmrpt.ShowDialog()
        frmrpt.Dispose()
    End Sub
    '---------------------------------------------------------------------------------------------
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close() '直接关闭窗体

    End Sub
    ''' <summary>
    ''' 窗口关闭时
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmpf_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Btnclose also ends up here. Closing an empty grid needs no prompt, while answering No on
        ' a filled grid cancels the close.
        If DGV.Rows.Count > 0 Then
            If MsgBox("表格里已录入了记录，您确认要关闭吗？", MsgBoxStyle.YesNo) = vbNo Then
                e.Cancel = True
            Else

            End If
        Else

        End If
        '---------------------------------------------------------------------------------------------
    End Sub
    Private Sub btnhd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhd.Click
        hd()
    End Sub
    ''' <summary>
    ''' Compares the source grid with the entered grid by bkid using nested linear scans, then fills
    ''' three tables: source items never entered, entered items absent from the source, and shared
    ''' items whose quantities differ. Each irs counter starts at -1 and grows its array by one per
    ''' hit. When nothing matches, the array stays Nothing, the matching For d = 0 To -1 loop never
    ''' runs, and that table ends up empty.
    ''' </summary>
    Private Sub hd()
        Dim dr As DataRow
        Dim ysrdt As DataTable
        Dim jyrdt As DataTable
        Dim cha1dt As DataTable
        Dim frm As frmdj_hd_report
        Dim jyrs() As info = Nothing
        Dim irs2 As Integer = -1
        Dim ysds() As info = Nothing
        Dim irs1 As Integer = -1
        Dim jyds() As info = Nothing
        Dim irs3 As Integer = -1
        Dim sou_bkid As Long
        Dim rec_bkid As Long : Dim rec_sl As Decimal : Dim shul2 As Decimal : Dim shul3 As Decimal
        Dim bmjp As Boolean : Dim cmp_mode As Boolean
        Dim i As Integer : Dim j As Integer : Dim d As Integer : Dim d2 As Integer : Dim i2 As Integer
        '对于"已审核数量":判断是不是有多录入的"已交货数量"
        For i = 0 To soudgv.Rows.Count - 1
            sou_bkid = OC_DbFiledVal_Ret_LongVal(soudgv.Rows(i).Cells("bkid").Value)
            bmjp = False
            For j = 0 To DGV.Rows.Count - 1
                rec_bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(j).Cells("bkid").Value)
                If sou_bkid = rec_bkid Then
                    bmjp = True
                    Exit For
                End If
            Next j
            If bmjp = False Then
                irs2 += 1
                ReDim Preserve jyrs(irs2)
                jyrs(irs2).bkid = OC_DbFiledVal_Ret_LongVal(soudgv.Rows(i).Cells("bkid").Value)
                jyrs(irs2).txm = OC_DbFiledVal_Ret_StrVal(soudgv.Rows(i).Cells("条形码").Value)
                jyrs(irs2).mc = OC_DbFiledVal_Ret_StrVal(soudgv.Rows(i).Cells("品名").Value)
                jyrs(irs2).dw = OC_DbFiledVal_Ret_StrVal(soudgv.Rows(i).Cells("单位").Value)
                jyrs(irs2).dj = OC_DbFiledVal_Ret_DecimalVal(soudgv.Rows(i).Cells("单价").Value)
                jyrs(irs2).soudgv_sl = OC_DbFiledVal_Ret_DecimalVal(soudgv.Rows(i).Cells("数量").Value)
                jyrs(irs2).dgv_sl = 0
                jyrs(irs2).row_index = i
            End If
        Next i
        ' Second pass: each entered row whose bkid is not in the source becomes an extra entry
        ' that carries the entered quantity, with 0 as the source quantity.
        For i = 0 To DGV.Rows.Count - 1
            rec_bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(i).Cells("bkid").Value)
            bmjp = False
            For j = 0 To soudgv.Rows.Count - 1
                sou_bkid = OC_DbFiledVal_Ret_LongVal(soudgv.Rows(j).Cells("bkid").Value)
                If sou_bkid = rec_bkid Then
                    bmjp = True
                    Exit For
                End If
            Next j
            If bmjp = False Then
                irs1 += 1
                ReDim Preserve ysds(irs1)
                ysds(irs1).bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(i).Cells("bkid").Value)
                ysds(irs1).txm = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("条形码").Value)
                ysds(irs1).mc = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("品名").Value)
                ysds(irs1).dw = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("单位").Value)
                ysds(irs1).dj = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("单价").Value)
                ysds(irs1).soudgv_sl = 0
                ysds(irs1).dgv_sl = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("数量").Value)
                ysds(irs1).row_index = i
            End If
        Next i
        ' Third pass: each entered row whose bkid is also in the source is kept for the quantity
        ' comparison. Its source quantity starts at 0 and is filled in by the next loop.
        For i = 0 To DGV.Rows.Count - 1
            rec_bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(i).Cells("bkid").Value)
            bmjp = False
            For j = 0 To soudgv.Rows.Count - 1
                sou_bkid = OC_DbFiledVal_Ret_LongVal(soudgv.Rows(j).Cells("bkid").Value)
                If sou_bkid = rec_bkid Then
                    bmjp = True
                    Exit For
                End If
            Next j
            If bmjp = True Then
                irs3 += 1
                ReDim Preserve jyds(irs3)
                jyds(irs3).bkid = OC_DbFiledVal_Ret_LongVal(DGV.Rows(i).Cells("bkid").Value)
                jyds(irs3).txm = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("条形码").Value)
                jyds(irs3).mc = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("品名").Value)
                jyds(irs3).dw = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("单位").Value)
                jyds(irs3).dj = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("单价").Value)
                jyds(irs3).soudgv_sl = 0
                jyds(irs3).dgv_sl = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("数量").Value)
                jyds(irs3).row_index = i
            End If
        Next i
        '对 共同的比较数量
        For i = 0 To soudgv.Rows.Count - 1
            rec_bkid = OC_DbFiledVal_Ret_LongVal(soudgv.Rows(i).Cells("bkid").Value)
            For d2 = 0 To irs3
                If rec_bkid = jyds(d2).bkid Then
                    jyds(d2).soudgv_sl += OC_DbFiledVal_Ret_DecimalVal(soudgv.Rows(i).Cells("数量").Value)
                End If
            Next d2
        Next i
        '创建三个DATATABLE
        jyrdt = New DataTable
        With jyrdt
            .Columns.Add("序号", GetType(Integer))
            .Columns.Add("bkid", GetType(Long))
            .Columns.Add("条形码", GetType(String))
            .Columns.Add("品名", GetType(String))
            .Columns.Add("单位", GetType(String))
            .Columns.Add("单价", GetType(Decimal))
            .Columns.Add("数量", GetType(Decimal))
            For d = 0 To irs2
                dr = .NewRow()
                dr("序号") = d + 1
                dr("bkid") = jyrs(d).bkid
                dr("条形码") = jyrs(d).txm
                dr("品名") = jyrs(d).mc
                dr("单位") = jyrs(d).dw
                dr("单价") = jyrs(d).dj
                dr("数量") = jyrs(d).soudgv_sl
                .Rows.Add(dr)
            Next d
        End With
        ' Table of entered items the source does not contain.
        ysrdt = New DataTable
        With ysrdt
            .Columns.Add("序号", GetType(Integer))
            .Columns.Add("bkid", GetType(Long))
            .Columns.Add("条形码", GetType(String))
            .Columns.Add("品名", GetType(String))
            .Columns.Add("单位", GetType(String))
            .Columns.Add("单价", GetType(Decimal))
            .Columns.Add("数量", GetType(Decimal))
            For d = 0 To irs1
                dr = .NewRow()
                dr("序号") = d + 1
                dr("bkid") = ysds(d).bkid
                dr("条形码") = ysds(d).txm
                dr("品名") = ysds(d).mc
                dr("单位") = ysds(d).dw
                dr("单价") = ysds(d).dj
                dr("数量") = ysds(d).dgv_sl
                .Rows.Add(dr)
            Next d
        End With
        ' Only shared items whose two quantities differ get a row, and xh numbers just those rows.
        ' 差值 is the source quantity minus the entered quantity: 5 against 3 gives 2, and 5 against
        ' 7 gives -2.
        cha1dt = New DataTable
        Dim xh As Integer
        With cha1dt
            .Columns.Add("序号", GetType(Integer))
            .Columns.Add("bkid", GetType(Long))
            .Columns.Add("条形码", GetType(String))
            .Columns.Add("品名", GetType(String))
            .Columns.Add("单位", GetType(String))
            .Columns.Add("单价", GetType(Decimal))
            .Columns.Add("单据数量", GetType(Decimal))
            .Columns.Add("核对数量", GetType(Decimal))
            .Columns.Add("差值", GetType(Decimal))
            xh = 0
            For d = 0 To irs3
                If jyds(d).soudgv_sl = jyds(d).dgv_sl Then
                    '这个商品，数量一样，不必写入数据
                Else
                    xh += 1
                    dr = .NewRow()
                    dr("序号") = xh
                    dr("bkid") = jyds(d).bkid
                    dr("条形码") = jyds(d).txm
                    dr("品名") = jyds(d).mc
                    dr("单位") = jyds(d).dw
                    dr("单价") = jyds(d).dj
                    dr("单据数量") = jyds(d).soudgv_sl
                    dr("核对数量") = jyds(d).dgv_sl
                    dr("差值") = jyds(d).soudgv_sl - jyds(d).dgv_sl
                    .Rows.Add(dr)
                End If
            Next d
        End With
        ' The report form is shown without blocking, and only then handed the three tables.
        frm = New frmdj_hd_report
        frm.Show()
        frm.set_data(jyrdt, ysrdt, cha1dt)
        '"核对报告：1、缺少录入的商品【业务单据中有的，但是没有录入】      2、录入了不存在的商品【业务单据中没有此商品】    3、数量不对等的商品【录入数量不足、或超出单据数】"
    End Sub

    ''' <summary>
    ''' Only the grid reference is kept, so hd reads whatever the source grid holds when the check
    ''' runs, not what it held when this form opened.
    ''' </summary>
    Public Sub New(ByVal _soudgv As DataGridView)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        soudgv = _soudgv
    End Sub
End Class
