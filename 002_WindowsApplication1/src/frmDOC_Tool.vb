' A product grid that serves either bulk product changes or price-label printing, chosen by the
' work type given to the constructor. Dgv_init builds parallel column arrays, turns them into the
' DataTable Dt and hands both to Class_Dgv to bind DGV. Rows come in only through Add_row, fed by
' 批量增加行 from the multi-select find dialog or from the txt, Excel and document imports that fill
' IN_bkid. Label printing expands each row by its label count into DataGridView1 before printing.
' Option Compare Text makes the string comparisons here, such as the column-name Select Case
' tests, case-insensitive.
Option Compare Text

Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData

Public Class frmDOC_Tool
    ''' <summary>
    ''' Parallel column arrays indexed by column position, sized for 101 entries until Dgv_init
    ''' trims the name, type and display-flag arrays to the columns actually defined.
    ''' </summary>
    Private DGVCOL_name() As String = New String(100) {}
    Private DGVCOL_Type() As Type = New Type(100) {}
    Private DGVCOL_DispFlag() As Boolean = New Boolean(100) {}
    Private DGVCOL_Sort() As String = New String(100) {}
    ''' <summary>
    ''' Configured once in Dgv_init; later also used to rewrite the 序号 serial column after rows are
    ''' removed or split.
    ''' </summary>
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New StringBuilder
    ''' <summary>
    ''' Row store bound to DGV; Add_row appends to it, while Clear_DGV and ypdm_cf reassign it, so
    ''' it must stay the table the grid is showing.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Sp As New WindowsApplication1.Class_SP
    Dim Item_Type As String = "商品"

    Public Sub New(ByVal WorkType As String)
        ' 此调用是设计器所必需的。
        Me.InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call Mdl_公共子程序.SetIcon(Me)
        ' Columns are built before cmbck is filled, because cmbck_SelectedIndexChanged reads the
        ' bkid and stock cells by column name.
        Call Dgv_init()
        ' "批量更改" shows only the change button and hides PanRep; "打印标价签" shows only the print
        ' button and PanRep, whose visibility switches on the duplicate check in check_samp_sp.
        ' Any other value leaves the designer defaults.
        Select Case WorkType
            Case "批量更改"
                BtnChg.Visible = True
                BtnPrnSpbq.Visible = False
                Me.Text = "批量更改商品"
                LBmain.Text = Me.Text
                chkrep.Checked = False
                PanRep.Visible = False
            Case "打印标价签"
                BtnChg.Visible = False
                BtnPrnSpbq.Visible = True
                Me.Text = "打印商品标签"
                LBmain.Text = Me.Text
                chkrep.Checked = False
                PanRep.Visible = True
        End Select
        ' The warehouse chosen here is passed as cmbck.Text to every stock lookup in Add_row and
        ' cmbck_SelectedIndexChanged.
        Call Fill_Ck(cmbck, "", True, True, True)
    End Sub

    Public ReadOnly Property Get_DGVCOL_Name() As String()
        Get
            Return DGVCOL_name
        End Get
    End Property
    Public ReadOnly Property Get_DGVCOL_DispFlag() As Boolean()

        Get
            Return DGVCOL_DispFlag
        End Get
    End Property

    Private Sub Dgv_init()
        ' n is the index of the column being defined; each block writes all four arrays at n and
        ' then advances it, so a new column is added by inserting another block in the position it
        ' should take.
        Dim n As Integer = 0
        DGVCOL_name(n) = "序号" : DGVCOL_Type(n) = GetType(System.Int32) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "选取" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        ' bkid is hidden but is the key that check_samp_sp and the stock refresh read from each
        ' row.
        DGVCOL_name(n) = "bkid" : DGVCOL_Type(n) = GetType(System.Int64) : DGVCOL_DispFlag(n) = False : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "条形码" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "品名" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "单位" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "单价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        ' The only column left editable after binding; CellValidating and btnchgbq_prnnum keep it
        ' a whole number of at least 1.
        DGVCOL_name(n) = "标签打印个数" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "当前仓库库存" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "书号" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "类别" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "库位" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "出版社" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "版次" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "著作" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "译者" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "开本" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "装帧" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "读者对象" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "页数" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "微商城分类" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "供应商" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "总库存数" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "库存下限" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "零售折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "零售折后价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "最低零售折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "批发折扣1" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "批发折扣2" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "最低批发折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "进货折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "会员折扣" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "最后进货价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "成本单价" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "提成点数" : DGVCOL_Type(n) = GetType(System.Decimal) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "套装书" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "库存提醒" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "期刊" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "积分商品" : DGVCOL_Type(n) = GetType(System.Boolean) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "建档时间" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "最后变更时间" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "最后进货时间" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "商品简介" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""
        n = n + 1
        DGVCOL_name(n) = "图片路径" : DGVCOL_Type(n) = GetType(System.String) : DGVCOL_DispFlag(n) = True : DGVCOL_Sort(n) = ""


        ' After the last block n is 43, so Preserve keeps 44 entries and drops the unused slots,
        ' letting the loop below and Class_Dgv see only real columns.
        ReDim Preserve DGVCOL_name(n)
        ReDim Preserve DGVCOL_Type(n)
        ReDim Preserve DGVCOL_DispFlag(n)


        ' Columns are added in array order, so Dt, the name array and the display flags all share
        ' the same positions.
        Dt = New DataTable
        For i As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = Me.DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Call Class_Dgv.OC_Dt_To_Dgv()
        '
        DGV.ReadOnly = False
        For i As Integer = 0 To DGV.Columns.Count - 1
            Select Case DGV.Columns(i).Name
                Case "标签打印个数"
                    DGV.Columns(i).ReadOnly = False
                Case Else
                    DGV.Columns(i).ReadOnly = True
            End Select
        Next
        '
        Call Check_Qx()
        Dim Ce_DT As New Class_Ywdj_Table
        Call Ce_DT.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
    End Sub

    Private Sub DGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Negative indices come from header clicks, which have no cell to toggle.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        If DGV.Columns(e.ColumnIndex).Name = "选取" Then
            ' A null check box is treated as unchecked, so the first click sets it to True;
            ' otherwise the value is flipped.
            If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) Then
                DGV.Rows(e.RowIndex).Cells("选取").Value = True
            Else
                DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
            End If
        End If
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        ' Only the label-count column is validated; setting e.Cancel keeps the user in the cell
        ' until a valid value is entered.
        If DGV.ReadOnly = True Then Exit Sub
        Dim colName As String = DGV.Columns(e.ColumnIndex).Name.ToString
        Select Case colName
            Case "标签打印个数"
                Dim num As Integer
                Try
                    If Not IsNumeric(e.FormattedValue.ToString) = True Then
                        e.Cancel = True
                        MsgBox("要求录入数字！", vbInformation)
                        Exit Sub
                    End If
                    ' CInt rounds, so "2.6" is stored as 3; a value too large for Integer throws
                    ' and lands in the Catch with the same message as non-numeric input, and "0"
                    ' is refused by the check below.
                    num = CInt(e.FormattedValue.ToString)
                    If num < 1 Then
                        MessageBox.Show("个数要求大于0!")
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' The rounded integer is written back so the cell holds the converted number
                    ' rather than the typed text.
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = num
                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", vbInformation)
                    Exit Sub
                End Try
        End Select
    End Sub

    Private Sub Check_Qx()
        ' Cost columns and stock columns go to Set_DGV_YgQx as two separate groups; this is called
        ' after init and again after the column settings dialog.
        Mdl_公共子程序.Set_DGV_YgQx(Me.DGV, _
                                  New String() {"进货折扣", "最后进货价", "成本单价"}, _
                                  New String() {"当前仓库库存", "总库存数"})

    End Sub

    Public Function Add_row(ByVal Bkid As Int64, ByVal SL As Int64) As Boolean
        ' A zero id or zero quantity returns False without querying the database.
        If Bkid = 0 Then Return False
        If SL = 0 Then Return False
        Cursor = Cursors.WaitCursor
        Dim Sp As New Class_SP
        Dim DR As OleDb.OleDbDataReader = Nothing
        Try
            ' The query is built for this product and the selected warehouse; DR is filled by
            ' RunSql.
            CNmain.RunSql(Mdl_业务单据表格.filed_SP_Get_SQLSTR(Bkid, cmbck.Text, ""), DR)
            If DR.HasRows = False Then
                If Not IsNothing(DR) Then DR.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If
            '检查重复
            If check_samp_sp(Bkid) <> 0 Then Return False

            DR.Read()
            Dim DR_New As DataRow
            DR_New = Dt.NewRow
            ' The serial passed is Dt.Rows.Count + 1, so a third row is numbered 3.
            Call Mdl_业务单据表格.filed_SP_DR_ADD(DR_New, DR, Dt.Rows.Count + 1, cmbck.Text, False, True)
            ' Computed from the two values just filled, e.g. 单价 20 and 零售折扣 0.8 give 16.
            DR_New("零售折后价") = DR_New("单价") * DR_New("零售折扣")
            DR_New("标签打印个数") = SL
            DR_New("选取") = False
            Dt.Rows.Add(DR_New)
            ' Rebinding makes the grid show the row just added to Dt.
            Me.DGV.DataSource = Dt
            '
            Return True
        Catch ex As Exception
            ' Any failure while reading or adding shows the error and reports False, and 批量增加行
            ' simply moves on to the next id.
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(DR) Then DR.Close()
        End Try
    End Function

    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        If Me.DGV.Rows.Count > 0 Then
            Dim Sp As New Class_SP
            For i As Integer = 0 To Me.DGV.Rows.Count - 1
                ' Every row's current stock is fetched again for its bkid from the newly selected
                ' warehouse; other columns are untouched.
                Me.DGV.Rows(i).Cells("当前仓库库存").Value = Sp.Get_SP_KCSL(CLng(Me.DGV.Rows(i).Cells("bkid").Value), cmbck.Text)
            Next
        Else
            '表格没有数据 
        End If
    End Sub

    Private Function check_samp_sp(ByVal Bkid As Int64) As Integer
        ' Duplicates are refused only in label mode with chkrep unchecked: the grid is scanned for
        ' the same bkid, and a match returns 4. In every other case 0 is returned and duplicates
        ' are allowed; callers only test for a nonzero result.
        If Me.PanRep.Visible = True And Me.chkrep.Checked = False Then
            For i As Integer = Me.DGV.Rows.Count - 1 To 0 Step -1
                If Me.DGV.Rows(i).Cells("bkid").Value = Bkid Then
                    Return 4
                End If
            Next
            Return 0
        Else
            Return 0
        End If

    End Function

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As frmDgvMenu = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' The dialog opens at the cursor, and after it closes Check_Qx runs again so the rights
        ' rules are applied over whatever the dialog changed.
        If frm Is Nothing OrElse frm.IsDisposed = True Then Exit Sub
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
        Call Check_Qx()
        Exit Sub
    End Sub

    Private Sub btndel_Click(sender As Object, e As EventArgs) Handles btndel.Click
        If MsgBox("您确认要去除这些选中的商品吗？", vbYesNo) = vbNo Then Exit Sub
        ' Walking backwards keeps the indices of rows not yet visited valid while rows are
        ' removed.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(i).Cells("选取").Value) = True Then
                DGV.Rows.RemoveAt(i)
            End If
        Next
        ' The serial column is renumbered to close the gaps left by removed rows.
        Class_Dgv.OC_Dgv_XH_rewrite()
        MsgBox("操作完成！", vbInformation)
    End Sub


    Private Sub btnsp_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsp_select.Click
        Call Select_sp()
    End Sub
    Private Sub Select_sp()
        Dim frm As New frmDoc_Find
        If frm Is Nothing OrElse frm.IsDisposed = True Then Exit Sub
        '
        frm.Set_Window_Work_State("多选")
        frm.WindowState = FormWindowState.Normal
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A nonzero first id means at least one product was chosen; quantities are Nothing, so
            ' each product gets a label count of 1.
            If frm.Select_SP_2(0) <> 0 Then
                Call 批量增加行(frm.Select_SP_2, Nothing)
            End If
        End If
        Call frm.Dispose()
    End Sub


    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        Call Clear_DGV()
    End Sub

    Private Sub Clear_DGV()
        Dt = New DataTable
        ' Dt is taken from DGV.DataSource, so Clear empties the very table the grid shows while
        ' keeping its columns, and Add_row keeps appending to it.
        Dt = Me.DGV.DataSource
        Dt.Clear()
        Me.DGV.DataSource = Dt
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ret_SL runs parallel to Ret_Bkid and gives each row's label count; when it is Nothing every
    ''' product gets 1. Ids that Add_row refuses (zero, not found, duplicate) are skipped silently.
    ''' </summary>
    Public Sub 批量增加行(ByVal Ret_Bkid() As Int64, ByVal Ret_SL() As Int64)
        For i As Integer = 0 To Ret_Bkid.GetUpperBound(0)
            Dim SL As Int64 = 1
            If Not IsNothing(Ret_SL) Then SL = Ret_SL(i)
            Call Add_row(Ret_Bkid(i), SL)
        Next
    End Sub

    Private Sub 从txt文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从txt文件导入ToolStripMenuItem.Click
        Call Read_txt_In("条形码")
    End Sub

    Public Sub Read_txt_In(ByVal DjType As String, Optional ByVal ReadFileName As String = "")
        ' On success InData_From_Txtfile fills the shared IN_bkid array, which is then added with
        ' a label count of 1 each.
        If InData_From_Txtfile(DjType, ReadFileName) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从Excel文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从Excel文件导入ToolStripMenuItem.Click
        If InData_From_Xlsfile("条形码") = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从进货单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从进货单导入ToolStripMenuItem.Click
        ' Each document import differs only in the YwDj_Type passed; all of them refill IN_bkid
        ' and add its ids with a label count of 1.
        If InData_From_Djbh(YwDj_Type.Jh_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub
    Private Sub 从批发单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从批发单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pf_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub
    Private Sub 从盘点单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从盘点单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Pd_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从转仓单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从转仓单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Zc_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从报损单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报损单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Bs_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从报溢单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从报溢单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.By_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Sub 从调拨单导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从调拨单导入ToolStripMenuItem.Click
        If InData_From_Djbh(YwDj_Type.Db_zsd) = True Then
            Call 批量增加行(IN_bkid, Nothing)
        End If
    End Sub

    Private Function Check_DGV() As Boolean
        ' Both a missing row collection and an empty grid stop the caller with the same message.
        If Me.DGV.Rows Is Nothing Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        If Me.DGV.Rows.Count = 0 Then
            MessageBox.Show("请先在表格中添加商品!")
            Return False
        End If
        Return True
    End Function

    Private Sub btnsp_in_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsp_in.Click
        ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub BtnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg.Click
        If Check_DGV() = False Then
            Exit Sub '此过程检查表格是否有数据行
        End If
        '
        Dim Frm As New FrmDoc_Tool_Chg(Me.DGV)
        If Frm Is Nothing OrElse Frm.IsDisposed = True Then Exit Sub
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub BtnPrnSpbq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrnSpbq.Click
        Call Creat_Prnspbq_DGV()
    End Sub
    Public Sub Creat_Prnspbq_DGV()
        Dim dt_Prn As New DataTable
        Dim dt_Source As New DataTable
        ' The grid contents are copied into dt_Source; Copy followed by Rows.Clear gives dt_Prn
        ' the same columns with no rows.
        Fastreport_Prn.Mdl_prn.Prn_Fill_Dgv_To_DataTable(dt_Source, Me.DGV, True, True)
        dt_Prn = dt_Source.Copy
        dt_Prn.Rows.Clear()
        Dim PrnNum As Integer
        Dim xh As Int64 = 0
        For i As Integer = 0 To dt_Source.Rows.Count - 1
            ' A count of 1 or less is treated as 1, so every product prints at least one label.
            PrnNum = OC_DbFiledVal_Ret_IntegetVal(dt_Source.Rows(i)("标签打印个数").ToString)
            If PrnNum <= 1 Then PrnNum = 1
            For j As Integer = 1 To PrnNum
                xh = xh + 1
                Dim DR As DataRow = dt_Prn.NewRow
                For k As Integer = 0 To dt_Prn.Columns.Count - 1
                    Dim cname As String = dt_Prn.Columns(k).ColumnName
                    DR.Item(cname) = dt_Source.Rows(i).Item(cname)
                Next
                ' 序号 is numbered across all copies: rows with counts 2 and 3 become five rows
                ' numbered 1 to 5, the first two from the first product.
                DR.Item("序号") = xh
                dt_Prn.Rows.Add(DR)
            Next
        Next
        ' DataGridView1 holds the expanded rows that Prn_Dj prints with the "商品标签" template.
        Me.DataGridView1.DataSource = dt_Prn
        Call Prn_Dj(Me.DataGridView1, "商品标签", "", False, "")
    End Sub


    Private Sub btnchgbq_prnnum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgbq_prnnum.Click
        Dim Updateall As Integer = MsgBox("您确认要修改商品的标签打印个数？" & vbCrLf & "Yes：所有商品" & vbCrLf & "No：选中的商品" & vbCrLf & "Cancel：取消", vbYesNoCancel)
        ' The MsgBox results are 6 for Yes (all rows), 7 for No (checked rows only) and 2 for
        ' Cancel.
        If Updateall = 2 Then Exit Sub
        Dim tstr_prnum As String = InputBox("输入标签打印个数:", "标签数量", "1")
        Dim prnum As Integer = 0

        ' The magnitude is checked before CInt so an entry such as "3000000000" gets a message
        ' instead of an overflow.
        If Not IsNumeric(tstr_prnum) OrElse Math.Abs(CDbl(tstr_prnum)) > Integer.MaxValue Then
            MessageBox.Show("请录入数值！")
            Exit Sub
        Else
            ' CInt rounds to the nearest even integer on a half, so "2.5" becomes 2; anything
            ' below 1 is refused.
            prnum = CInt(tstr_prnum)
            If prnum < 1 Then
                MessageBox.Show("标签数量不能小于1")
                Exit Sub
            End If
        End If
        For i As Integer = 0 To DGV.Rows.Count - 1
            If Updateall = 6 Then
                DGV.Rows(i).Cells("标签打印个数").Value = prnum
            Else
                ' With No, only rows whose 选取 box is checked get the new count.
                If OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(i).Cells("选取").Value) = True Then
                    DGV.Rows(i).Cells("标签打印个数").Value = prnum
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Splits each product whose 条形码 holds several space-separated codes into one row per code,
    ''' copying all other values; k counts products split, not rows produced.
    ''' </summary>
    Private Sub ypdm_cf()
        Dim k As Integer = 0
        Dt = Me.DGV.DataSource
        Dim new_dt As New DataTable
        new_dt = Dt.Clone
        For Each DR As System.Data.DataRow In Dt.Rows
            Dim str_strarr As String = CStr(DR("条形码"))
            Dim strarr() As String = str_strarr.Split(" ")
            If strarr.GetUpperBound(0) > 0 Then
                k = k + 1
                For i As Integer = 0 To strarr.GetUpperBound(0)
                    ' NDR is the same row as DR, not a copy; each pass overwrites its barcode and
                    ' adds an ItemArray snapshot, so "A B C" yields three rows with one code each,
                    ' and the source row ends holding "C".
                    Dim NDR As DataRow = DR
                    NDR("条形码") = strarr(i)
                    new_dt.Rows.Add(NDR.ItemArray)
                Next
            Else
                new_dt.Rows.Add(DR.ItemArray)
            End If
        Next
        ' Dt is switched to the new table so later Add_row calls append to the table the grid now
        ' shows.
        Dt = new_dt
        DGV.DataSource = new_dt
        If k > 0 Then
            ' Renumbering happens only when a split occurred, because split rows carry duplicate
            ' serials.
            Class_Dgv.OC_Dgv_XH_rewrite()
            MessageBox.Show("已经有 " & k.ToString & " 个一品多码商品被拆分")
        Else
            MessageBox.Show("没有一品多码商品需要拆分")
        End If
    End Sub

    Private Sub btnypdm_cf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnypdm_cf.Click
        Call ypdm_cf()
    End Sub
End Class
