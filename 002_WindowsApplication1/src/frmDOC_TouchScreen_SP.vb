' Keeps a saved list of goods in a grid. The user can add goods, reorder them, remove them and
' save the list back to the database table 常用类. The constructor builds a fixed column schema from
' parallel name/type/visibility arrays and binds an empty DataTable through Class_Dgv. The Shown
' event then reloads the saved bkids in 序号 order. Every way of adding goods (the find dialog, txt
' or Excel files, or business documents) ends in 批量增加行, which calls Add_row once per bkid. Saving
' rewrites all 常用类 rows from the grid's current order, and string comparisons in the file are
' case-insensitive under Option Compare Text.
Option Compare Text
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyInData

Public Class frmDOC_TouchScreen_SP
    ''' <summary>
    ''' Exposes the column-name array to Class_Dgv at the end of Dgv_init. Because this is read
    ''' after the ReDim Preserve there, Class_Dgv receives the trimmed array, not the 101-slot one.
    ''' </summary>
    ReadOnly Property Get_DGVCOL_Name As String()
        Get
            Return DGVCOL_name
        End Get
    End Property
    ReadOnly Property Get_DGVCOL_DispFlag As Boolean()
        Get
            Return DGVCOL_DispFlag
        End Get
    End Property
    ''' <summary>
    ''' Parallel arrays indexed by column position: element i of each array describes the same
    ''' column. They start with 101 slots, and Dgv_init fills and trims them.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As System.Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String 'add 加入排序功能

    Dim Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder

    ''' <summary>
    ''' The grid's backing table. Add_row appends to it, and Clear_DGV reassigns it to whatever the
    ''' grid is currently bound to.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Sp As New Class_SP
    Dim Item_Type As String = "商品"
    ''' <summary>
    ''' Dgv_init runs before cmbck is filled, so the bkid and 当前仓库库存 columns used by
    ''' cmbck_SelectedIndexChanged exist if filling the combo raises that event. The save button is
    ''' enabled only when OC_Check_Ygqx grants "更改商品".
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        Dgv_init()

        Fill_Ck(cmbck, "", True, True, True)
        btnsave.Enabled = OC_Check_Ygqx("更改商品", False, "")
    End Sub

    ''' <summary>
    ''' Each block defines one column and then advances i, so block order is column order in Dt. The
    ''' last index reached is 40, giving 41 columns. To add a column, insert a block before the
    ''' trimming ReDim statements.
    ''' </summary>
    Private Sub Dgv_init()
        Dim i As Integer
        i = 0
        DGVCOL_name(i) = "序号"
        DGVCOL_Type(i) = GetType(System.Int32)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        ' This column is hidden but required: check_samp_sp, the warehouse-change handler and
        ' save_dj all read Cells("bkid") by name.
        DGVCOL_name(i) = "bkid"
        DGVCOL_Type(i) = GetType(System.Int64)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "条形码"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "品名"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "单位"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "单价"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        ' Holds stock for the warehouse selected in cmbck; it is rewritten for every row whenever
        ' the selection changes. Check_Qx also passes it to Set_DGV_YgQx as one of the stock
        ' columns.
        DGVCOL_name(i) = "当前仓库库存"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "书号"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "类别"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "库位"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "出版社"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "版次"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "著作"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "译者"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "开本"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "装帧"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "读者对象"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "页数"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "微商城分类"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "供应商"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "总库存数"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "库存下限"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "零售折扣"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "最低零售折扣"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "批发折扣1"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "批发折扣2"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "最低批发折扣"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "进货折扣"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "会员折扣"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "最后进货价"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "成本单价"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = True
        DGVCOL_Sort(i) = ""

        i = i + 1
        DGVCOL_name(i) = "提成点数"
        DGVCOL_Type(i) = GetType(System.Decimal)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "套装书"
        DGVCOL_Type(i) = GetType(System.Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "库存提醒"
        DGVCOL_Type(i) = GetType(System.Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""

        i = i + 1
        DGVCOL_name(i) = "期刊"
        DGVCOL_Type(i) = GetType(System.Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "积分商品"
        DGVCOL_Type(i) = GetType(System.Boolean)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "建档时间"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "最后变更时间"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "最后进货时间"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "商品简介"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""
        i = i + 1
        DGVCOL_name(i) = "图片路径"
        DGVCOL_Type(i) = GetType(System.String)
        DGVCOL_DispFlag(i) = False
        DGVCOL_Sort(i) = ""

        ' Trims the arrays to i (40), so the column loop below adds only the 41 defined columns
        ' and never the unused slots with no name.
        ReDim Preserve DGVCOL_name(i)
        ReDim Preserve DGVCOL_Type(i)
        ReDim Preserve DGVCOL_DispFlag(i)


        Dt = New DataTable
        Dim ii As Integer
        For ii = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(ii), DGVCOL_Type(ii))
        Next
        ' Configures Class_Dgv with row numbering, no reader, no sum columns and the
        ' name/visibility arrays, then OC_Dt_To_Dgv binds the schema to the grid. The table name
        ' is the form name and grid name joined by a dot.
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""


        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()
        DGV.ReadOnly = True

        Check_Qx()
    End Sub
    ''' <summary>
    ''' Hands two column groups to Set_DGV_YgQx: cost-related columns (进货折扣, 最后进货价, 成本单价) and stock
    ''' columns. It runs once at setup and again after the column-settings dialog closes.
    ''' </summary>
    Private Sub Check_Qx()
        Dim QxColName1() As String = {"进货折扣", "最后进货价", "成本单价"}
        Dim QxColName2() As String = {"当前仓库库存", "总库存数"}

        Set_DGV_YgQx(DGV, QxColName1, QxColName2)
    End Sub
    ''' <summary>
    ''' Returns True only when a new row was appended. It returns False for bkid 0, a bkid with no
    ''' database row, a bkid already in the grid, or any exception, which also shows a message. The
    ''' reader is closed and the cursor restored in Finally on every path.
    ''' </summary>
    Public Function Add_row(ByVal Bkid As Long) As Boolean


        If Bkid = 0 Then Return False
        Me.Cursor = Cursors.WaitCursor
        Dim Sp As New Class_SP
        Dim SP_reader As OleDbDataReader = Nothing

        Try
            CNmain.RunSql(filed_SP_Get_SQLSTR(Bkid, cmbck.Text, ""), SP_reader)
            If SP_reader.HasRows = False Then
                If IsNothing(SP_reader) = False Then SP_reader.Close()
                Me.Cursor = Cursors.Default
                Return False '没有改商品，可能是取消了导入
            Else
                ' check_samp_sp returns the Integer 4 on a duplicate and 0 otherwise. The nonzero
                ' 4 converts to True here, so a duplicate returns False without adding a row.
                If check_samp_sp(Bkid) Then Return False
            End If

            SP_reader.Read()
            Dim DR As DataRow = Dt.NewRow
            ' The row number is computed before the row is added, so an empty table gives 序号 1 and
            ' a table of 5 rows gives 6. Stock is taken for the warehouse currently named in
            ' cmbck.Text.
            filed_SP_DR_ADD(DR, SP_reader, Dt.Rows.Count + 1, cmbck.Text, False, True)

            Dt.Rows.Add(DR)

            DGV.DataSource = Dt

            Return True
        Catch EX As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & EX.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(SP_reader) = False Then SP_reader.Close()
        End Try
    End Function
    ''' <summary>
    ''' Re-queries stock for each row's bkid in the newly selected warehouse via Get_SP_KCSL. For
    ''' example, three rows produce three lookups. An empty grid is left alone.
    ''' </summary>
    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        If DGV.Rows.Count > 0 Then

            Dim Sp As New Class_SP
            Dim ii%
            For ii = 0 To DGV.Rows.Count - 1
                DGV.Rows(ii).Cells("当前仓库库存").Value = Sp.Get_SP_KCSL(DGV.Rows(ii).Cells("bkid").Value, cmbck.Text)
            Next
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Declared As Integer but used as a flag. It scans the grid from the last row back and returns
    ''' 4 at the first row whose bkid matches. Otherwise Return False yields 0.
    ''' </summary>
    Private Function check_samp_sp(ByVal Bkid As Int64) As Integer
        Dim ii As Integer
        For ii = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(ii).Cells("bkid").Value = Bkid Then
                Return 4 '表示重复的错误标识
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Opens the column-settings dialog at the mouse position. Check_Qx is re-applied afterwards so
    ''' the cost and stock column groups are passed to Set_DGV_YgQx again.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click

        Dim frm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.Left = Control.MousePosition.X
        frm.Top = Control.MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
        Check_Qx()
    End Sub
    ''' <summary>
    ''' Rows are removed from the bottom up, so each RemoveAt does not shift the indexes of rows
    ''' still to be checked. Removal affects only the grid; the database changes only on save.
    ''' </summary>
    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If MsgBox("您确认要去除这些选中的商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim ii%
        For ii = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(ii).Selected Then DGV.Rows.RemoveAt(ii)
        Next
        Class_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("操作完成！", MsgBoxStyle.Information)
    End Sub

    Private Sub btnsp_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsp_select.Click
        Select_sp()
    End Sub
    ''' <summary>
    ''' Opens the find dialog in multi-select mode. If the first element of Select_SP_2 is 0, that
    ''' is treated as nothing chosen and no rows are added.
    ''' </summary>
    Private Sub Select_sp()

        Dim Find_fm As New frmDoc_Find
        If Find_fm Is Nothing OrElse Find_fm.IsDisposed = True Then Exit Sub
        Find_fm.Set_Window_Work_State("多选")
        Find_fm.WindowState = FormWindowState.Normal
        If Find_fm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Find_fm.Select_SP_2(0) = 0 Then Find_fm.Dispose() : Exit Sub

            批量增加行(Find_fm.Select_SP_2)
        End If
        Find_fm.Dispose()
    End Sub

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        Clear_DGV()
    End Sub
    ''' <summary>
    ''' The freshly created DataTable is immediately replaced by the grid's bound table. Clear then
    ''' removes its rows but keeps the columns, so later Add_row calls still find the schema.
    ''' </summary>
    Private Sub Clear_DGV()
        Dt = New DataTable
        Dt = DGV.DataSource
        Dt.Clear()
        DGV.DataSource = Dt
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ignores each Add_row result. Duplicates, zero ids and ids with no product row are skipped
    ''' silently, and only exceptions show a message. Each bkid runs its own query, so N ids mean N
    ''' round trips.
    ''' </summary>
    Private Sub 批量增加行(ByVal Ret_Bkid() As Long)
        Dim ii%
        For ii = 0 To Ret_Bkid.GetUpperBound(0)
            Add_row(Ret_Bkid(ii))
        Next
    End Sub

    Private Sub 从txt文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从txt文件导入ToolStripMenuItem.Click
        Read_txt_In("条形码", "")
    End Sub
    ''' <summary>
    ''' Public entry for txt imports. InData_From_Txtfile fills IN_bkid, which is then passed to
    ''' 批量增加行. A False result means nothing is added.
    ''' </summary>
    Public Sub Read_txt_In(ByVal DjType As String, ByVal ReadFileName$)

        If InData_From_Txtfile(DjType, ReadFileName) = False Then Exit Sub
        批量增加行(IN_bkid)
    End Sub

    ''' <summary>
    ''' Same flow as the txt import, but the shared IN_bkid array is filled from an Excel file keyed
    ''' by 条形码.
    ''' </summary>
    Private Sub 从Excel文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从Excel文件导入ToolStripMenuItem.Click
        If InData_From_Xlsfile("条形码") = False Then Exit Sub
        批量增加行(IN_bkid)
    End Sub

    ''' <summary>
    ''' The document imports below differ only in the YwDj_Type passed. Each one fills IN_bkid from
    ''' the chosen document before the rows are added.
    ''' </summary>
    Private Sub 从进货单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从进货单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Jh_zsd) = False Then Exit Sub

        批量增加行(IN_bkid)
    End Sub

    Private Sub 从批发单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从批发单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pf_zsd) = False Then Exit Sub
        批量增加行(IN_bkid)
    End Sub

    Private Sub 从盘点单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从盘点单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pd_zsd) = False Then Exit Sub
        批量增加行(IN_bkid)
    End Sub

    Private Sub 从转仓单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从转仓单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Zc_zsd) = False Then Exit Sub
        批量增加行(IN_bkid)
    End Sub

    Private Sub 从报损单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报损单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Bs_zsd) = False Then Exit Sub
        批量增加行(IN_bkid)
    End Sub

    Private Sub 从报溢单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报溢单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.By_zsd) = False Then Exit Sub
        批量增加行(IN_bkid)
    End Sub

    Private Sub 从调拨单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从调拨单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Db_zsd) = False Then Exit Sub

        批量增加行(IN_bkid)
    End Sub

    ''' <summary>
    ''' Guards actions that need at least one row. Both a missing Rows collection and an empty grid
    ''' show the same prompt and return False.
    ''' </summary>
    Private Function Check_DGV() As Boolean
        If DGV.Rows Is Nothing Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        If DGV.Rows.Count = 0 Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        Return True

    End Function
    Private Sub btnsp_in_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsp_in.Click
        ContextMenuStrip1.Show(Control.MousePosition.X, Control.MousePosition.Y)

    End Sub

    ''' <summary>
    ''' Prints product labels from the grid's current rows.
    ''' </summary>
    Private Sub BtnPrnSpbq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnSpbq.Click

        Prn_Dj(DGV, "商品标签", "", False, "")

    End Sub

    ''' <summary>
    ''' Opens the bulk-change tool on the grid, but only when the grid has rows.
    ''' </summary>
    Private Sub BtnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg.Click
        If Check_DGV() = False Then Exit Sub
        Dim frm As New FrmDoc_Tool_Chg(DGV)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        save_dj()
    End Sub
    ''' <summary>
    ''' Rewrites the saved list rather than merging. It first deletes every 常用类 row named '常用类',
    ''' then inserts one row per grid row with the row's Index as 序号. For example, grid rows A, B, C
    ''' are stored as 0, 1, 2. Get_All_Bkid orders by 序号, so the order set with up/down is what
    ''' reloads.
    ''' </summary>
    Private Function save_dj() As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor
            CNmain.RunSql("delete * from 常用类 where 名称='常用类'")
            Dim r As DataGridViewRow
            For Each r In DGV.Rows
                CNmain.RunSql("insert into 常用类 (序号,bkid,名称) values (" & r.Index & "," & r.Cells("bkid").Value & ",'" & "常用类" & "')")
            Next
            MsgBox("保存操作成功！")
            Return True
        Catch ex As Exception
            MsgBox("保存操作失败！" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Function
    ''' <summary>
    ''' Get_All_Bkid returns Nothing both when no rows are saved and when loading fails, and either
    ''' case loads nothing.
    ''' </summary>
    Private Sub Load_Dj()
        Dim Bkids() As Long = Get_All_Bkid()
        If Bkids Is Nothing Then Exit Sub
        批量增加行(Bkids)
    End Sub
    ''' <summary>
    ''' Grows the array by one slot per row read. Three saved rows take jj from 0 to 2, giving three
    ''' elements. With zero rows the array stays Nothing, which Load_Dj checks.
    ''' </summary>
    Private Function Get_All_Bkid() As Long()
        Dim objRD As OleDbDataReader = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            CNmain.RunSql("select bkid from 常用类 where 名称='常用类' order by 序号", objRD)
            Dim jj% = -1
            Dim Bkids() As Long = Nothing
            While objRD.Read = True
                jj = jj + 1
                ReDim Preserve Bkids(jj)
                Bkids(jj) = objRD("bkid")
            End While
            Return Bkids
        Catch ex As Exception
            MsgBox("装入常用类失败！" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        Finally
            If IsNothing(objRD) = False Then objRD.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Loading happens on Shown rather than in the constructor. By then cmbck has been filled, so
    ''' Add_row reads stock for the selected warehouse.
    ''' </summary>
    Private Sub frmDOC_TouchScreen_SP_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Load_Dj()
    End Sub

    ''' <summary>
    ''' Moving a row up or down changes its grid index, which becomes its 序号 the next time the list
    ''' is saved.
    ''' </summary>
    Private Sub btnup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnup.Click
        Dgv_Row_Move_Up(DGV)
    End Sub

    Private Sub btndown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndown.Click
        Dgv_Row_Move_Down(DGV)
    End Sub
End Class
