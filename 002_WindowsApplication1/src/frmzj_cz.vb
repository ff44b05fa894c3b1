' Rental entry form. Staff choose a member card or a walk-in renter, then add goods by barcode
' search or by the multi-select finder. Each added row carries rent, rental term, overdue rent and
' a deposit, and the total deposit is kept in lbhjyj. Saving runs in one transaction: it charges
' that total once, writes one open rental record per grid row, and takes one unit of stock per row
' with a matching stock-movement entry. Dgv_init builds the grid schema from parallel column
' arrays into DT; Add_row fills DT and Re_Cmp refreshes the totals. Option Compare Text makes
' literal comparisons such as cmbjsfs.Text = "会员卡" case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyDJ

Public Class frmzj_cz
#Region "窗体初始化"
    ''' <summary>
    ''' Backing table for DGV. Dgv_init replaces it on every call, so clear_Val drops all entered
    ''' rows.
    ''' </summary>
    Dim DT As New DataTable
    Dim SP As New Class_SP
    Dim HY As New Class_hy
    ''' <summary>
    ''' Parallel column arrays: index n in each one describes the same grid column. The 101 slots
    ''' cap how many columns Dgv_init can define before it trims the arrays.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean
    Dim DGVCOL_Sort(100) As String
    Dim YwDjTable As New Class_Ywdj_Table
    Dim Class_Dgv As New Class_SQLRD_DT_DGV

    ''' <summary>
    ''' The staff right "租借归还_租借" is checked while the form is being built; if it is refused, the
    ''' form closes and nothing else is set up.
    ''' </summary>
    Public Sub New()
        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)

        If Not Mdl_相关函数_员工.OC_Check_Ygqx("租借归还_租借", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Each hotkey is guarded by its button's Visible and Enabled state, so a key cannot reach an
    ''' action the button itself would block.
    ''' </summary>
    Private Sub frmzj_cz_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                If btnfind_dj.Visible And btnfind_dj.Enabled = True Then
                    Call BtnFind_dj_Click(Me, Nothing)
                End If
            Case Keys.F12
                If btnhygl.Visible And btnhygl.Enabled = True Then
                    Call btnhygl_Click(Me, Nothing)
                End If
        End Select
    End Sub
    Private Sub frmzj_cz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call clear_Val()
    End Sub
    ''' <summary>
    ''' Resets the header fields and rebuilds the grid. It is used on load, by the clear button, and
    ''' after a successful save.
    ''' </summary>
    Private Sub clear_Val()
        dtprq.Value = Now
        Call Fill_Ck(cmbck, YwDj_Type.Zj, False, True, True)
        Call Fill_JSFS(cmbjsfs, YwDj_Type.Zj, False) '不包含拒付单位
        cmbjsfs.Text = "现金"

        txthykh.Text = ""
        lbhyinfo.Text = ""
        txtskmc.Text = ""
        lbDispDghrec.Text = ""

        txtbhtm.Text = ""
        txtyj.Text = ""
        lbhjsl.Text = "0"
        lbhjyj.Text = "0.00"
        Dgv_init()
    End Sub
    ''' <summary>
    ''' Both properties return the arrays themselves, so Class_Dgv sees exactly what Dgv_init last
    ''' wrote.
    ''' </summary>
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
    ''' <summary>
    ''' Defines 46 columns. hs ends at 45, the arrays are trimmed to bounds 0..45, and DT gets 46
    ''' typed columns. Hidden columns (DispFlag False) such as bkid still exist in DT, and other
    ''' code reads them by name.
    ''' </summary>
    Private Sub Dgv_init()
        Dim hs As Integer = 0
        DGVCOL_name(hs) = "序号" : DGVCOL_Type(hs) = GetType(Integer) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "bkid" : DGVCOL_Type(hs) = GetType(Long) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "条形码" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "品名" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "单位" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""

        hs += 1 : DGVCOL_name(hs) = "单价" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "押金" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""

        hs += 1 : DGVCOL_name(hs) = "类别" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "租金" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "租期" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "超期租金" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""

        hs += 1 : DGVCOL_name(hs) = "备注" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""

        hs += 1 : DGVCOL_name(hs) = "当前仓库库存" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "成本单价" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "书号" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "库位" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "出版社" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "版次" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "著作" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "译者" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "开本" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "装帧" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "读者对象" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "页数" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "微商城分类" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "供应商" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = True : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "总库存数" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "库存下限" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "零售折扣" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "最低零售折扣" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "批发折扣1" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "批发折扣2" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "最低批发折扣" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "进货折扣" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "会员折扣" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "最后进货价" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "提成点数" : DGVCOL_Type(hs) = GetType(Decimal) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "套装书" : DGVCOL_Type(hs) = GetType(Boolean) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "库存提醒" : DGVCOL_Type(hs) = GetType(Boolean) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "期刊" : DGVCOL_Type(hs) = GetType(Boolean) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "积分商品" : DGVCOL_Type(hs) = GetType(Boolean) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "建档时间" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "最后变更时间" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "最后进货时间" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "商品简介" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""
        hs += 1 : DGVCOL_name(hs) = "图片路径" : DGVCOL_Type(hs) = GetType(String) : DGVCOL_DispFlag(hs) = False : DGVCOL_Sort(hs) = ""

        ' After trimming, GetUpperBound and Class_Dgv see only the defined columns. A second call
        ' writes the same 46 indices, so the trimmed arrays are still large enough.
        ReDim Preserve DGVCOL_name(hs) : ReDim Preserve DGVCOL_Type(hs) : ReDim Preserve DGVCOL_DispFlag(hs)

        DT = New DataTable
        For n = 0 To DGVCOL_name.GetUpperBound(0)
            DT.Columns.Add(DGVCOL_name(n), DGVCOL_Type(n))
        Next

        ' Settings handed to Class_Dgv before OC_Dt_To_Dgv binds DT to DGV. The form.grid name is
        ' the same layout key that BtnPrn and BtnDgvSet pass on.
        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = DT
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = New String() {}
        Class_Dgv.T_Sumcol_Text = ""

        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        DGV.ReadOnly = False
        ' Sorting is turned off so rows stay in entry order, which the 序号 values follow.
        For n = 0 To DGV.Columns.Count - 1
            DGV.Columns(n).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' When saving is allowed, only 押金 and 备注 can be edited. Otherwise the whole grid is
        ' read-only, which also makes DGV_CellValidating exit at once.
        If BtnSave.Enabled And BtnSave.Visible Then
            For n = 0 To DGV.Columns.Count - 1
                Select Case DGV.Columns(n).Name
                    Case "押金", "备注"
                        DGV.Columns(n).ReadOnly = False
                    Case Else
                        DGV.Columns(n).ReadOnly = True
                End Select
            Next
        Else
            DGV.ReadOnly = True
        End If
        ' Runs after the read-only flags are set, so the back-colour step sees the final editable
        ' columns.
        Call Check_Qx()
        Call YwDjTable.Dgv_Set_Allow_Edit_Col_BackColor(DGV)
    End Sub

    ''' <summary>
    ''' The names passed here must match the Dgv_init column names exactly.
    ''' </summary>
    Private Sub Check_Qx()
        Dim ColStr() As String, StoreColStr() As String

        ReDim ColStr(2) : ColStr(0) = "进货折扣" : ColStr(1) = "最后进货价"
        ColStr(2) = "成本单价"

        ReDim StoreColStr(1) : StoreColStr(0) = "当前仓库库存"
        StoreColStr(1) = "总库存数"

        Set_DGV_YgQx(DGV, ColStr, StoreColStr)
    End Sub
    Private Sub BtnSelect_spbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_spbh.Click
        Call _btnselect()
    End Sub
    ''' <summary>
    ''' Every id picked in the multi-select finder is added with the deposit rule from GEt_yj.
    ''' Add_row ignores an id of 0.
    ''' </summary>
    Public Sub _btnselect()
        Dim frmx As New frmDoc_Find
        frmx.Set_Window_Work_State("多选")
        If frmx.ShowDialog = Windows.Forms.DialogResult.OK Then
            For n = 0 To frmx.Select_SP_2.GetUpperBound(0)
                Call Add_row(frmx.Select_SP_2(n), GEt_yj(frmx.Select_SP_2(n)))
            Next
        End If
        frmx.Dispose()
        txtbhtm.Text = ""
    End Sub
    Private Sub Txtbhtm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtbhtm.KeyDown
        ' A search runs only on Enter or Down with some text. It uses a "like" match limited to
        ' the selected warehouse.
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down Then Exit Sub

        If txtbhtm.Text = "" Then Exit Sub
        Dim new_bkid() As Long = Mdl_业务单据表格.Select_Simp_sp("多选", txtbhtm.Text, cmbck.Text, YwDj_Type.Zj, False, "like")
        ' Nothing, or a first id of 0, means the user picked nothing.
        If IsNothing(new_bkid) = True Then Exit Sub
        If new_bkid(0) = 0 Then Exit Sub
        For n = 0 To new_bkid.GetUpperBound(0)
            Call Add_row(new_bkid(n), GEt_yj(new_bkid(n)))
        Next
        txtbhtm.Text = ""
    End Sub
    ''' <summary>
    ''' Deposit rule for a new row. If panyj is hidden (a member renting under the no-deposit
    ''' setting), the deposit is 0. With optyj_dj checked, it comes from SP.Get_Sp_Dj. Otherwise it
    ''' is the numeric text in txtyj: "20" gives 20, and "abc" gives 0.
    ''' </summary>
    Private Function GEt_yj(ByVal bkid As Long) As Decimal
        GEt_yj = 0
        If panyj.Visible = True Then
            If optyj_dj.Checked = True Then
                GEt_yj = SP.Get_Sp_Dj(bkid)
            Else
                If IsNumeric(txtyj.Text) = True Then
                    GEt_yj = txtyj.Text
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Rent terms are read first for the current renter type; if that lookup fails, no row is
    ''' added. The product row is then read for the selected warehouse. The sequence number is
    ''' DT.Rows.Count + 1, so with 3 rows the new one gets 4. Finally the rent fields and deposit
    ''' overwrite whatever filed_SP_DR_ADD filled.
    ''' </summary>
    Private Function Add_row(ByVal bkid As Long, ByVal yj As Decimal) As Boolean
        If bkid = 0 Then Return False
        Dim f_zj As Decimal = 0, f_zq As Long = 0, f_cqzj As Decimal = 0, S_lb As String
        Me.Cursor = Cursors.WaitCursor : Dim Dr As OleDb.OleDbDataReader = Nothing
        Try
            S_lb = SP.Get_Sp_LB(bkid)
            If SP.Get_SP_Zj_Zq_Cqzj(bkid, IIf(opthy.Checked, YwDj_DwType.ZJ_hy, YwDj_DwType.ZJ_sk), f_zj, f_zq, f_cqzj) = False Then
                Return False
            End If
            CNmain.RunSql(filed_SP_Get_SQLSTR(bkid, cmbck.Text, ""), Dr)
            ' A Return inside Try still runs Finally, so the cursor is reset and the reader closed
            ' on every exit.
            If Dr.HasRows = False Then
                If IsNothing(Dr) = False Then Dr.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If
            Dr.Read()
            Dim new_row As DataRow = DT.NewRow
            Call filed_SP_DR_ADD(new_row, Dr, DT.Rows.Count + 1, cmbck.Text, False, True)
            new_row("租金") = f_zj
            new_row("租期") = f_zq
            new_row("超期租金") = f_cqzj
            new_row("押金") = yj
            new_row("备注") = ""
            DT.Rows.Add(new_row)
            DGV.DataSource = DT
            If DGV.RowCount > 0 Then
                ' Moves the current cell to the new last row.
                DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
            End If
            Call Re_Cmp()
            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If IsNothing(Dr) = False Then Dr.Close()
        End Try
    End Function
    ''' <summary>
    ''' Fires when a cell is left. A deposit must be numeric and no more than OC_Max_Val; e.Cancel
    ''' keeps the user in the cell. The value is written back before Re_Cmp because Re_Cmp reads
    ''' cell values, which would otherwise still hold the old deposit.
    ''' </summary>
    Private Sub DGV_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGV.CellValidating
        If DGV.ReadOnly = True Then Exit Sub
        Dim ColName As String
        ColName = DGV.Columns(e.ColumnIndex).Name.ToString
        Select Case ColName
            Case "押金"
                Try
                    If IsNumeric(e.FormattedValue.ToString) = False Then e.Cancel = True : MsgBox("要求录入数字！", MsgBoxStyle.Information) : Exit Sub
                    If CDec(e.FormattedValue.ToString) > Mdl_全局常量.OC_Max_Val Then MsgBox("您录入的数值过大，请检查！") : e.Cancel = True : Exit Sub
                    DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CDec(e.FormattedValue.ToString())
                    Call Re_Cmp()
                Catch ex As Exception
                    e.Cancel = True
                    MsgBox("要求录入数字！", MsgBoxStyle.Information)
                End Try
            Case "备注"
                DGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
        End Select
    End Sub
    ''' <summary>
    ''' Counts the grid rows and sums their 押金 cells. Savedj charges CDec(lbhjyj.Text), so this must
    ''' run after any deposit change, or the amount charged drifts from the grid.
    ''' </summary>
    Private Sub Re_Cmp()
        Dim y1 As Decimal = 0, y2 As Decimal = 0
        For Each row As System.Windows.Forms.DataGridViewRow In DGV.Rows
            y1 += 1
            y2 += OC_DbFiledVal_Ret_DecimalVal(row.Cells("押金").Value.ToString)
        Next
        lbhjsl.Text = y1.ToString : lbhjyj.Text = y2.ToString(LOA_Str_dj_xsd)
    End Sub
#End Region

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print header carries the renter (card number or walk-in name, following opthy) and
        ' the rental date.
        Dim frmx As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "租借", "租借人:" & IIf(opthy.Checked, txthykh.Text, txtskmc.Text) & ",租借日期:" & dtprq.Value.ToString(OC_format_Date))
        If frmx Is Nothing OrElse frmx.IsDisposed = True Then Exit Sub
        frmx.ShowDialog() : frmx.Dispose()
    End Sub
    Private Sub BtnGethykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGethykh.Click
        ' Picking a card from a list is allowed only when the input-mode setting is "手工录入";
        ' otherwise the card must be swiped or scanned.
        If LOC_Str_Qtls_hykh_input_mode <> "手工录入" Then
            MessageBox.Show("请使用刷卡或扫描的方式录入！") : Exit Sub
        End If
        txthykh.Text = HY.Get_Simp_Hykh("", "综合查询")
        Call Disp_hyinfo()
    End Sub
    ''' <summary>
    ''' Shows name, phone and balance for an existing card; an empty or unknown card clears the
    ''' label. Both paths end at Cls_Gh, so the unreturned count is always refreshed.
    ''' </summary>
    Private Sub Disp_hyinfo()
        If txthykh.Text = "" Then lbhyinfo.Text = "" : GoTo Cls_Gh
        If HY.is_Exist_hykh(txthykh.Text) = False Then lbhyinfo.Text = "" : GoTo Cls_Gh
        Dim strxm As String = HY.HY_Read_xm(txthykh.Text), f_hye As Decimal = HY.HY_Read_knye(txthykh.Text), strsj As String = HY.HY_Read_SJ(txthykh.Text)
        lbhyinfo.Text = "姓名:" & strxm & "，手机:" & strsj & "，余额:" & f_hye.ToString(LOA_Str_dj_xsd)
Cls_Gh:
        Call Disp_No_GH()
    End Sub
    ''' <summary>
    ''' Counts this renter's rentals whose 归还日期 is the empty string, which is how Savedj writes open
    ''' rentals. Three open rentals show "当前租客有 3 笔…", and clicking the label opens the finder.
    ''' </summary>
    Private Sub Disp_No_GH()
        lbDispDghrec.Text = ""
        If optsk.Checked And txtskmc.Text = "" Then Exit Sub
        If opthy.Checked And txthykh.Text = "" Then Exit Sub
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Try
            Dim mshykh_FUSINAME As String = IIf(opthy.Checked, YwDj_DwType.ZJ_hy, YwDj_DwType.ZJ_sk)
            Dim mshykh_bh As String = IIf(opthy.Checked, txthykh.Text, txtskmc.Text)
            ' Single quotes in the renter value are doubled so the name stays inside the SQL
            ' literal.
            CNmain.RunSql("Select count(bkid) as 记录数 from 租借记录表 where 租借对象='" & mshykh_FUSINAME & "' and 租借人='" & mshykh_bh.Replace("'", "''") & "' and 归还日期='' ", Dr)
            If Dr.HasRows = False Then Exit Sub
            Dr.Read() : Dim hy_No_GhCount As Long = OC_DbFiledVal_Ret_IntegetVal(Dr.Item("记录数"))
            If hy_No_GhCount > 0 Then lbDispDghrec.Text = "当前租客有 " & hy_No_GhCount.ToString & " 笔未归还的记录，点击查看详情"
        Catch ex As Exception
            MessageBox.Show("读取散客的租借记录数失败！" & vbCrLf & ex.Message)
        Finally
            If IsNothing(Dr) = False Then Dr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the distinct walk-in names from past rentals. The array grows by one per row: the
    ''' counter starts at -1, so the first name lands at index 0.
    ''' </summary>
    Private Sub BtnGetSkmc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetSkmc.Click
        Dim cmbarray() As String = Nothing : Dim Dr As OleDb.OleDbDataReader = Nothing : Dim cmbArray_Count As Integer
        Try
            CNmain.RunSql("Select distinct 租借人 from 租借记录表 where 租借对象='" & YwDj_DwType.ZJ_sk & "' order by 租借人", Dr)
            If Dr.HasRows = False Then MessageBox.Show("没有散客可以选择！") : Exit Sub
            cmbArray_Count = -1
            Do While Dr.Read
                cmbArray_Count += 1 : ReDim Preserve cmbarray(cmbArray_Count) : cmbarray(cmbArray_Count) = Dr("租借人").ToString
            Loop
        Catch ex As Exception
            MessageBox.Show("读取散客的租借人列表失败！" & vbCrLf & ex.Message) : Exit Sub
        Finally
            If IsNothing(Dr) = False Then Dr.Close()
        End Try
        ' Only an OK result sets the walk-in name; the unreturned count is refreshed afterwards
        ' either way.
        Using frmx As New FrmSelect_Info("散客名称:", "", cmbarray)
            If frmx.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            txtskmc.Text = frmx.cmblb.Text
        End Using
        Call Disp_No_GH()
    End Sub

    Private Sub Btndelrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelrow.Click
        Call Del_Row()
    End Sub
    Private Sub Del_Row()
        If MessageBox.Show("您确认要删除吗？", "删除行", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then Exit Sub
        Dim IsSum As Boolean = False
        ' Walks backwards so removing a row does not shift the indices still to be visited.
        For n = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(n).Selected = True Then
                DGV.Rows.RemoveAt(n)
                IsSum = True
            End If
        Next
        ' If no row is selected, the current row is deleted instead.
        If IsSum = False Then
            If IsNothing(DGV.CurrentRow) = False Then
                DGV.Rows.Remove(DGV.CurrentRow)
                IsSum = True
            End If
        End If
        ' After a deletion, the sequence column is rewritten and the totals are recomputed.
        If IsSum = True Then
            Class_Dgv.OC_Dgv_XH_rewrite()
            Call Re_Cmp()
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub

    Private Sub Btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        Call clear_Val()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If BtnSave.Enabled = False Then Exit Sub
            ' Disabling the button blocks a second click while the save runs; Finally re-enables
            ' it on every path. Savedj shows its own error messages.
            BtnSave.Enabled = False
            If Savedj() = True Then MessageBox.Show("租借完成！") : BtnSave.Enabled = True : Call clear_Val()
        Catch ex As Exception

        Finally
            BtnSave.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Order: renter checks, a non-empty grid, user confirmation, the settlement choice and card
    ''' checks when a deposit is due, then the transactional writes. Every check failure returns
    ''' False before any database write.
    ''' </summary>
    Private Function Savedj() As Boolean
        Savedj = False
        Dim transok As Boolean = False
        Try
            If opthy.Checked = True Then
                If txthykh.Text = "" Then MessageBox.Show("请录入会员卡号！") : txthykh.Focus() : Return False
                If HY.is_Exist_hykh(txthykh.Text) = False Then MessageBox.Show("会员卡号不存在，请检查！") : txthykh.Focus() : Return False
                If HY.Is_Stop_Flag(txthykh.Text) = True Then MessageBox.Show("会员已停用,不可以操作!") : txthykh.Focus() : Return False
                If HY.Check_Hy_Use_Time(txthykh.Text) = False Then MessageBox.Show("当前会员有限制使用时间段，现在不可以使用！") : txthykh.Focus() : Return False
                ' With this setting at 1, members rent without a deposit but need at least
                ' LOA_Sng_Zj_hy_min_kyje on the card. For example, with a minimum of 50, a balance
                ' of 40 is refused.
                If LOA_Int_Zj_hy_no_yj = 1 Then
                    Dim k01 As Decimal = HY.HY_Read_knye(txthykh.Text)
                    If k01 < LOA_Sng_Zj_hy_min_kyje Then MessageBox.Show("会员的卡内余额不足,最低要求:" & LOA_Sng_Zj_hy_min_kyje.ToString("0.00") & "元!") : Return False
                End If
                ' With this setting at 1, any open rental blocks a new one. The query matches on
                ' 租借人 alone and shows the earliest open item.
                If LOA_int_hy_have_mgh_no_zj = 1 Then
                    Dim Dr As OleDb.OleDbDataReader = Nothing
                    Try
                        Dim strSql As String = "select  zj.租借id,zj.租借日期,zj.bkid,bk.条形码,bk.品名,bk.单位,bk.单价,bk.类别,bk.出版社,bk.著作,bk.版次,zj.租借门店,zj.备注 from 租借记录表 zj left join bookinfo bk on zj.bkid=bk.bkid where   归还日期='' and 租借人='" & txthykh.Text.Replace("'", "''") & "' order by 租借日期"
                        CNmain.RunSql(strSql, Dr)
                        If Dr.HasRows Then
                            Dr.Read() : MessageBox.Show("检查到会员还有未归还的商品，不可以再次租借！" & vbCrLf & vbCrLf & "条形码:" & OC_DbFiledVal_Ret_StrVal(Dr.Item("条形码")) & vbCrLf & "品名:" & OC_DbFiledVal_Ret_StrVal(Dr.Item("品名")) & vbCrLf & "租借日期:" & OC_DbFiledVal_Ret_DateVal(Dr.Item("租借日期")).ToString(OC_format_Date)) : Return False
                        End If
                    Catch ex As Exception
                        MessageBox.Show("检查会员租借记录失败！" & vbCrLf & ex.Message) : Return False
                    Finally
                        If Not IsNothing(Dr) Then Dr.Close()
                    End Try
                End If
            Else

            End If
            If DGV.Rows.Count = 0 Then MessageBox.Show("您还没有录入要出租的商品！") : Return False
            If MessageBox.Show("您确认要租借吗？" & vbCrLf & vbCrLf & "租借商品数量:" & lbhjsl.Text & vbCrLf & "要求收取押金:" & lbhjyj.Text, "租借", MessageBoxButtons.YesNo) = DialogResult.No Then Return False
            Dim mshykh As String = ""
            ' A settlement method is asked for only when a deposit is due. 会员卡 is preselected when
            ' the renting member's balance covers the total, and the choice overwrites cmbjsfs.
            If CDec(lbhjyj.Text) > 0 Then
                Dim frmx As New frmselect_cmb : Call Fill_JSFS(frmx.cmbmc, YwDj_Type.Zj, False)
                If opthy.Checked = True Then '现有会员卡余额，则默认选择会员卡
                    If HY.HY_Read_knye(txthykh.Text) >= CDec(lbhjyj.Text) Then frmx.cmbmc.Text = "会员卡"
                End If
                frmx.lbmc.Text = "请选择结算方式:"
                If frmx.ShowDialog <> Windows.Forms.DialogResult.OK Then frmx.Dispose() : Return False
                cmbjsfs.Text = frmx.cmbmc.Text : frmx.Dispose()
                ' The paying card may differ from the renter; a member's own card is prefilled.
                ' mshykh stays empty for other methods, so no card balance is deducted.
                If cmbjsfs.Text = "会员卡" Then
                    Dim frmHy As New frmhyxx_GetHykh(True, "消费", True, False)
                    If opthy.Checked = True Then frmHy.txthykh.Text = txthykh.Text '如果是会员租借则带入会员卡
                    If frmHy.ShowDialog = Windows.Forms.DialogResult.OK Then
                        mshykh = frmHy.txthykh.Text
                    End If
                    frmHy.Dispose()
                    If mshykh = "" Then MessageBox.Show("您没有选择会员，不能使用【会员卡】进行结算！") : Return False
                    Dim f_knye As Decimal = HY.HY_Read_knye(mshykh)
                    If f_knye < CDec(lbhjyj.Text) Then MessageBox.Show("卡内余额不足，不能支付押金！") : Return False
                    ' An empty branch means the card needs no password; otherwise the password
                    ' dialog must return OK.
                    If HY.Check_Hy_Pass(mshykh, "") = True Then '如果免密码的话
                    Else
                        Dim frmy As New frmhyxx_CheckPass(mshykh)
                        If frmy.ShowDialog <> DialogResult.OK Then frmy.Dispose() : Return False
                        frmy.Dispose()
                    End If
                    '----以上校验会员卡密码----
                End If
            End If

            ' transok becomes True right after BeginTransaction. Any Return False or exception
            ' before Commit then makes Finally roll back, so a partial save never persists.
            CNmain.BeginTransaction() : transok = True
            If CDec(lbhjyj.Text) > 0 Then
                ' The deposit is recorded once, as the grid total, with the chosen settlement
                ' method and paying card. It is then deducted from that card as a negative amount.
                If Crjjr_Add(New _DJStruct_Crjjr With {.DjType = YwDj_Type.Zj, .DjType_djbh = "", .gh = OC_Curr_Gh, .Hykh = mshykh, .Jsfs = cmbjsfs.Text, .je = CDec(lbhjyj.Text), .StoreName = OC_Curr_StoreName, .Rq = Now,
                        .Ywy = "", .Bz = "租借商品--收取押金", .Jqbh = OC_Curr_jqbh, .Jsr = ""}) = False Then Return False
                If mshykh <> "" Then
                    If HY.Hy_knye_Add(mshykh, CDec(lbhjyj.Text) * -1) = False Then Return False
                End If
            End If
            Dim i As Integer
            ' One rental record is written per grid row. The return fields are left empty or zero,
            ' which marks the rental as open for Disp_No_GH and the no-unreturned check.
            For i = 0 To DGV.Rows.Count - 1
                Dim t_Info As New _DJStruct_Zj
                ' The id is the timestamp to the second, then the millisecond, then the row index
                ' padded to 3 digits; row 2 appends "002". The suffix separates the rows written
                ' within the same instant.
                t_Info.ZJid = Now.ToString("yyyyMMddHHmmss") & Now.Millisecond & i.ToString("000")
                t_Info.ZJck = cmbck.Text
                t_Info.ZJrq = dtprq.Value.ToString(OC_format_Date)
                t_Info.ZJobject = IIf(opthy.Checked, YwDj_DwType.ZJ_hy, YwDj_DwType.ZJ_sk)
                t_Info.ZJmc = IIf(opthy.Checked, txthykh.Text, txtskmc.Text)
                t_Info.ZJstorename = OC_Curr_StoreName
                t_Info.ZJjsfs = cmbjsfs.Text
                t_Info.bkid = CLng(DGV.Rows(i).Cells("bkid").Value)
                t_Info.zj = CDec(DGV.Rows(i).Cells("租金").Value)
                t_Info.zq = CDec(DGV.Rows(i).Cells("租期").Value)
                t_Info.cqzj = CDec(DGV.Rows(i).Cells("超期租金").Value)
                t_Info.yj = CDec(DGV.Rows(i).Cells("押金").Value)
                t_Info.Bz = DGV.Rows(i).Cells("备注").Value.ToString
                t_Info.GHck = ""
                t_Info.GHrq = ""
                t_Info.GHstorename = ""
                t_Info.GHjsfs = ""
                t_Info.GHzj = 0
                t_Info.Sszj = 0
                If BKZJ_ADD(t_Info) = False Then Return False

                '------减少商品库存
                Dim spsl As Decimal = 1
                ' Each row lends one unit. With a cost price of 25, stock drops by 1 and the
                ' movement entry gets sl -1, je -25 and cbje -25. Its document number is the
                ' rental id.
                Dim spdj As Decimal = CDec(DGV.Rows(i).Cells("成本单价").Value)
                Dim spje As Decimal = spsl * spdj
                If SP.SPKC_Add(CLng(DGV.Rows(i).Cells("bkid").Value), cmbck.Text, -1 * spsl, True, False, "", False, 0) = False Then Return False
                SP.Kcdtb.djbh = t_Info.ZJid : SP.Kcdtb.dwbh = "" : SP.Kcdtb.dwmc = "" : SP.Kcdtb.rq = CDate(dtprq.Value.ToString(OC_format_DateTime))
                SP.Kcdtb.ywlx = YwDj_Type.Zj : SP.Kcdtb.ck = t_Info.ZJck : SP.Kcdtb.Bkid = t_Info.bkid : SP.Kcdtb.sl = spsl * (-1) : SP.Kcdtb.Dj = spdj
                SP.Kcdtb.Zk = spsl : SP.Kcdtb.Zhdj = spdj : SP.Kcdtb.je = -1 * spje : SP.Kcdtb.cbdj = spdj : SP.Kcdtb.cbje = -1 * spje
                SP.Kcdtb.gh = OC_Curr_Gh : SP.Kcdtb.Ywy = "" : SP.Kcdtb.Tcje = 0 : SP.Kcdtb.StoreName = OC_Curr_StoreName : SP.Kcdtb.Jqbh = OC_Curr_jqbh
                If SP.kcdtb_add(SP.Kcdtb) = False Then Return False
            Next
            ' Clearing transok after Commit stops Finally from rolling back.
            CNmain.Commit() : transok = False : Return True
        Catch ex As Exception
            MessageBox.Show("保存租借记录失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If transok = True Then CNmain.Rollback()
        End Try
    End Function

    ''' <summary>
    ''' opthy's CheckedChanged fires whether it becomes checked or unchecked, so this runs on every
    ''' switch between member and walk-in.
    ''' </summary>
    Private Sub opthy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opthy.CheckedChanged

        ' This repeats the no-deposit rule in Savedj: panyj is hidden, so GEt_yj returns 0 for new
        ' rows.
        If opthy.Checked = True And LOA_Int_Zj_hy_no_yj = 1 Then
            panyj.Visible = False
            lbyjreadme.Visible = True : lbyjreadme.Text = "会员租借免收押金,保底余额:" & LOA_Sng_Zj_hy_min_kyje.ToString("0.00") & "元"
        Else
            panyj.Visible = True
            lbyjreadme.Visible = False
        End If

        If opthy.Checked = True Then
            txthykh.BackColor = Color.Gold : txtskmc.BackColor = Color.White
        Else
            txthykh.BackColor = Color.White : txtskmc.BackColor = Color.Gold
        End If
        ' Every row is re-priced with the new renter type's terms. Deposits are reset to 0 or to
        ' 单价, which discards any manual deposit edits. Only lbhjyj is rewritten here; lbhjsl is
        ' left as it was.
        Dim f_churent As Decimal = 0, bkid As Long, spcklb As String, f_zj As Decimal, f_zq As Decimal, f_cqzj As Decimal
        For Each row As System.Windows.Forms.DataGridViewRow In DGV.Rows
            bkid = CLng(row.Cells("bkid").Value)
            spcklb = IIf(opthy.Checked, YwDj_DwType.ZJ_hy, YwDj_DwType.ZJ_sk)
            f_zj = 0 : f_zq = 0 : f_cqzj = 0
            SP.Get_SP_Zj_Zq_Cqzj(bkid, spcklb, f_zj, f_zq, f_cqzj)
            row.Cells("租金").Value = f_zj
            row.Cells("租期").Value = f_zq
            row.Cells("超期租金").Value = f_cqzj
            If opthy.Checked = True And LOA_Int_Zj_hy_no_yj = 1 Then
                row.Cells("押金").Value = 0 '如果是会员租借免
            Else
                row.Cells("押金").Value = row.Cells("单价").Value '将押金更新为定价
            End If
            f_churent += row.Cells("押金").Value
        Next
        lbhjyj.Text = f_churent.ToString(LOA_Str_dj_xsd)
    End Sub
    Private Sub txthykh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.GotFocus
        txthykh.BackColor = Color.Gold : txtskmc.BackColor = Color.White
    End Sub
    Private Sub txtskmc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtskmc.GotFocus
        txthykh.BackColor = Color.White : txtskmc.BackColor = Color.Gold
    End Sub
    Private Sub txthykh_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthykh.LostFocus
        Call Disp_hyinfo()
    End Sub

    Private Sub txtskmc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtskmc.LostFocus
        Call Disp_No_GH()
    End Sub

    ''' <summary>
    ''' Refreshes the stock column for the newly selected warehouse; rows already in the grid keep
    ''' their other values.
    ''' </summary>
    Private Sub cmbck_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbck.SelectedIndexChanged
        If DGV.Rows.Count > 0 Then
            Dim SPInfo As New Class_SP
            For n = 0 To DGV.Rows.Count - 1
                DGV.Rows(n).Cells("当前仓库库存").Value = SPInfo.Get_SP_KCSL(CLng(DGV.Rows(n).Cells("bkid").Value), cmbck.Text)
            Next
        End If
    End Sub

    Private Sub BtnFind_dj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_dj.Click
        Call Look_Zjjr(False)
    End Sub
    ''' <summary>
    ''' With Check_Flag set, an empty renter only raises a message; the finder still opens. It opens
    ''' without blocking, prefilled with the renter type, name and the last 60 days, and runs the
    ''' search at once.
    ''' </summary>
    Private Sub Look_Zjjr(ByVal Check_Flag As Boolean)
        Dim FusiName As String = IIf(opthy.Checked, YwDj_DwType.ZJ_hy, YwDj_DwType.ZJ_sk), fusi As String = IIf(opthy.Checked, txthykh.Text, txtskmc.Text)
        If Check_Flag = True Then
            If fusi = "" Then
                If FusiName = YwDj_DwType.ZJ_hy Then MessageBox.Show("请先录入会员卡号！") Else MessageBox.Show("请先录入散客名称！")
            End If
        End If
        Dim frmx As New frmzj_find : If frmx Is Nothing OrElse frmx.IsDisposed = True Then Exit Sub
        frmx.Show()
        frmx.cmbzjobject.Text = FusiName : frmx.txtmc.Text = fusi
        frmx.DTPzjrq1.Value = Now.AddDays(-60) : frmx.DTPzjrq2.Value = Now
        frmx.chkghrq.Checked = False : frmx.chkzt_ygh.Checked = False
        frmx.Find_sp("sql", "")
    End Sub

    Private Sub lbDispDghrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDispDghrec.Click
        Call Look_Zjjr(True)
    End Sub

    ''' <summary>
    ''' KeyDown fires before the key changes the text, so the first key typed into an empty box does
    ''' not switch the option yet. Switching triggers the re-pricing in opthy_CheckedChanged.
    ''' </summary>
    Private Sub txthykh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txthykh.KeyDown
        If txthykh.Text <> "" Then opthy.Checked = True
    End Sub
    Private Sub txtskmc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtskmc.KeyDown
        If txtskmc.Text <> "" Then optsk.Checked = True
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call Show_Help("租借")
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The grid menu opens at the mouse position and uses the same layout key as the print
        ' path.
        Dim YFrmx As New frmDgvMenu(Me, DGV, Me.Name & "." & DGV.Name, Nothing, Nothing) : YFrmx.Left = MousePosition.X : YFrmx.Top = MousePosition.Y
        YFrmx.ShowDialog() : YFrmx.Dispose()
    End Sub

    Private Sub btnhygl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhygl.Click
        ' An already open member finder is restored and focused instead of opening a second one. A
        ' new one is disposed if Set_Window_Work_State refuses.
        Dim ex_frm As Object = Check_WinForm_Open(My.Forms.frmhyxx_find.Name)
        If IsNothing(ex_frm) = False Then
            Try : DirectCast(ex_frm, frmhyxx_find).WindowState = FormWindowState.Normal : DirectCast(ex_frm, frmhyxx_find).TopLevel = True : DirectCast(ex_frm, frmhyxx_find).Focus() : Exit Sub : Catch ex As Exception : End Try

        End If
        Dim frmx As New frmhyxx_find : If frmx Is Nothing OrElse frmx.IsDisposed = True Then Exit Sub
        If frmx.Set_Window_Work_State("") = False Then frmx.Dispose() : Exit Sub
        frmx.Show()
    End Sub

End Class
