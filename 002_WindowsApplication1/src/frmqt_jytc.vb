' Lists the current store's suspended transactions in DGV, with the items of the chosen one in
' dgvmx, so the user can pick one to resume or delete one. On load, Dgv_init builds the header
' table and then calls Dgvmx_init for the detail table. Both reuse the same column arrays, Dt and
' Class_Dgv, so each setup must finish before the next one starts. Dgv_Load then fills the table
' already bound to DGV and shows the first record's items. A confirmed pick stores its number in
' TC_REC_djbh and ends the dialog with OK; a delete removes the record and rebuilds both grids.
Option Compare Text
Imports WindowsApplication1.MyQTLS.Mdl_QTLS
Imports WindowsApplication1.MyProg.Mdl_公共子程序


Public Class frmqt_jytc

    ''' <summary>
    ''' Column names, types and display flags shared by both grids. Each init resizes them to 101
    ''' slots, fills them, then trims them to its own column count, so after Dgv_init they describe
    ''' the detail grid.
    ''' </summary>
    Dim DGVCOL_name(100) As String
    Dim DGVCOL_Type(100) As Type
    Dim DGVCOL_DispFlag(100) As Boolean

    ''' <summary>
    ''' One helper is reconfigured for each grid: every T_ property is set again before each
    ''' OC_Dt_To_Dgv call, so no setting carries over from the previous grid.
    ''' </summary>
    Dim Class_Dgv As New Class_SQLRD_DT_DGV '一个实例

    ''' <summary>
    ''' Points at whichever table was built or read last; the load methods take it back from the
    ''' grid's DataSource before filling it.
    ''' </summary>
    Dim Dt As New DataTable

    '挂单单号
    Public TC_REC_djbh As String = ""

    '窗体KeyDown 快捷键
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Shortcut keys reuse the button handlers; e is passed as Nothing, which those handlers
        ' don't read.
        Select Case e.KeyCode
            Case Keys.F2
                btnok_Click(Me, Nothing)
            Case Keys.F4
                btndel_Click(Me, Nothing)
            Case Keys.Escape
                Btncancel_Click(Me, Nothing)
        End Select
    End Sub

#Region "加载"
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
    End Sub

    ''' <summary>
    ''' Init must run first, because Dgv_Load fills the table it finds on DGV.DataSource.
    ''' </summary>
    Private Sub frmqt_jytc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dgv_init()
        Dgv_Load()
    End Sub

    ''' <summary>
    ''' Returns the live array, so Class_Dgv receives whatever columns the running init has just
    ''' filled.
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

    Private Sub Dgv_init()
        ReDim DGVCOL_name(100), DGVCOL_Type(100), DGVCOL_DispFlag(100)
        Dim cols As Integer = 0
        '这两项务必一致
        DGVCOL_name(cols) = "序号" : DGVCOL_Type(cols) = GetType(Integer) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "机器编号" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "业务类型" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "挂起时间" : DGVCOL_Type(cols) = GetType(DateTime) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "数量" : DGVCOL_Type(cols) = GetType(Decimal) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "金额" : DGVCOL_Type(cols) = GetType(Decimal) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "会员卡号" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        ' Hidden columns still exist in the table and can hold values; only their display flag is
        ' False.
        DGVCOL_name(cols) = "客户名称" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = False : cols += 1
        DGVCOL_name(cols) = "原始单号" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = False : cols += 1
        DGVCOL_name(cols) = "预计取单时间" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = False : cols += 1
        DGVCOL_name(cols) = "门店名称" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "挂单单号" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        ' The last column doesn't advance cols, so cols ends at 12, the highest index used.
        DGVCOL_name(cols) = "工号" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True

        ' Trimming to upper bound 12 keeps the 13 filled entries and drops the spare slots, so the
        ' loop adds exactly 13 columns.
        ReDim Preserve DGVCOL_name(cols), DGVCOL_Type(cols), DGVCOL_DispFlag(cols)
        Dt = New DataTable
        For i As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = {}
        Class_Dgv.T_Sumcol_Text = ""
        ' The key is built from the form and grid names, so it differs from the detail grid's key.
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        DGV.ReadOnly = True

        '明细初始化
        Dgvmx_init()

        lbbz.Text = ""
    End Sub

    Private Sub Dgv_Load()
        Dim JYGQ_REC() As _JYGQ_REC = Nothing
        '读数据
        Dt = New DataTable
        Dt = DGV.DataSource

        ' Cleared before reading, so a reload after a delete doesn't keep the old rows.
        Dt.Rows.Clear()
        ' If the header read returns False, the form closes and nothing further is loaded.
        If JYGQ_read_GdZB(OC_Curr_StoreName, JYGQ_REC) = True Then

            Dim Dr As DataRow
            For i As Integer = 0 To JYGQ_REC.GetUpperBound(0)
                Dr = Dt.NewRow
                Dr("序号") = i + 1
                ' A th_flag of True shows as a return; any other value shows as a sale.
                Dr("业务类型") = IIf(JYGQ_REC(i).th_flag = True, "退货", "销售")
                Dr("挂起时间") = JYGQ_REC(i).rq
                Dr("数量") = JYGQ_REC(i).hjsl
                Dr("金额") = JYGQ_REC(i).hjje
                Dr("会员卡号") = JYGQ_REC(i).hykh
                Dr("客户名称") = JYGQ_REC(i).Khmc
                Dr("原始单号") = JYGQ_REC(i).Soudjbh
                ' The column is typed String, so the date is formatted here with the shared
                ' date-time format.
                Dr("预计取单时间") = JYGQ_REC(i).Qdrq.ToString(OC_format_DateTime)
                Dr("门店名称") = JYGQ_REC(i).Gdstorename
                Dr("机器编号") = JYGQ_REC(i).Gdjqbh
                Dr("挂单单号") = JYGQ_REC(i).GdDjbh
                Dr("工号") = JYGQ_REC(i).gh
                Dt.Rows.Add(Dr)
            Next
        Else
            Me.Close()
            Exit Sub
        End If

        DGV.DataSource = Dt

        ' Shows the first record's items without setting TC_REC_djbh; that happens on a click or a
        ' confirmed pick.
        If DGV.Rows.Count >= 1 Then
            dgvmx_load(DGV.Rows(0).Cells("挂单单号").Value) '明细
        End If

    End Sub

    Private Sub Dgvmx_init()
        ReDim DGVCOL_name(100), DGVCOL_Type(100), DGVCOL_DispFlag(100)
        Dim cols As Integer = 0
        '这两项务必一致
        DGVCOL_name(cols) = "序号" : DGVCOL_Type(cols) = GetType(Integer) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "条形码" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "品名" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "数量" : DGVCOL_Type(cols) = GetType(Decimal) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "单价" : DGVCOL_Type(cols) = GetType(Decimal) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "折扣" : DGVCOL_Type(cols) = GetType(Decimal) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "实洋" : DGVCOL_Type(cols) = GetType(Decimal) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "码洋" : DGVCOL_Type(cols) = GetType(Decimal) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "版次" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True : cols += 1
        DGVCOL_name(cols) = "出版社" : DGVCOL_Type(cols) = GetType(String) : DGVCOL_DispFlag(cols) = True

        ' cols ends at 9 here, so the detail table gets 10 columns.
        ReDim Preserve DGVCOL_name(cols), DGVCOL_Type(cols), DGVCOL_DispFlag(cols)
        Dt = New DataTable
        For i As Integer = 0 To DGVCOL_name.GetUpperBound(0)
            Dt.Columns.Add(DGVCOL_name(i), DGVCOL_Type(i))
        Next

        Class_Dgv.T_Add_NO = True
        Class_Dgv.T_Dgv = dgvmx
        Class_Dgv.T_Dt = Dt
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = {}
        Class_Dgv.T_Sumcol_Text = ""
        Class_Dgv.T_table_Name = Me.Name & "." & dgvmx.Name
        Class_Dgv.T_DGVCOL_name = Get_DGVCOL_Name
        Class_Dgv.T_DGVCOL_DispFlag = Get_DGVCOL_DispFlag
        Class_Dgv.OC_Dt_To_Dgv()

        DGV.ReadOnly = True
    End Sub

    Private Sub dgvmx_load(ByVal djbh As String)

        Dim reader As OleDb.OleDbDataReader = Nothing
        Try
            Dim JyGQ_REC As New _JYGQ_REC
            ' On a failed read the method exits, and the grid keeps the previous items.
            If JYGQ_read_simp(djbh, False, JyGQ_REC) = False Then
                Exit Sub
            End If

            '1读出子单号
            '2读出子单里的品名 来库里搜索对应的图书信息
            Dt = New DataTable
            Dt = dgvmx.DataSource

            Dt.Rows.Clear()
            For i As Integer = 0 To JyGQ_REC.Add_Row_Field.GetUpperBound(0)
                ' One bookinfo lookup is made per item, keyed by its Bkid, to fill the barcode,
                ' title, edition and publisher.
                Dim sql As String = "Select bkid,条形码,品名,版次,出版社 from bookinfo where bkid=" & JyGQ_REC.Add_Row_Field(i).Bkid
                ' Closes the previous item's reader before RunSql hands back a new one.
                If IsNothing(reader) = False Then reader.Close()
                CNmain.RunSql(sql, reader)
                ' The result of Read isn't checked. If no book matches, reading a field throws,
                ' and the Catch reports it; rows added before that stay in the table.
                reader.Read()
                Dim Dr As DataRow = Dt.NewRow

                Dr("序号") = i + 1
                Dr("条形码") = reader("条形码").ToString
                Dr("品名") = reader("品名").ToString
                Dr("版次") = reader("版次").ToString
                Dr("出版社") = reader("出版社").ToString

                Dr("数量") = JyGQ_REC.Add_Row_Field(i).sl
                Dr("单价") = JyGQ_REC.Add_Row_Field(i).Dj
                Dr("折扣") = JyGQ_REC.Add_Row_Field(i).Zk
                ' The net amount is quantity × price × discount, e.g. 2 × 30 × 0.8 = 48; the list
                ' amount below is 2 × 30 = 60.
                Dr("实洋") = JyGQ_REC.Add_Row_Field(i).sl * JyGQ_REC.Add_Row_Field(i).Dj * JyGQ_REC.Add_Row_Field(i).Zk
                Dr("码洋") = JyGQ_REC.Add_Row_Field(i).sl * JyGQ_REC.Add_Row_Field(i).Dj
                Dt.Rows.Add(Dr)
            Next

            dgvmx.DataSource = Dt
            lbbz.Text = JyGQ_REC.djbz
        Catch ex As Exception
            MessageBox.Show("显示明细失败!" & vbCrLf & ex.Message)
        Finally
            ' Closes the last reader whether the loop finished or threw.
            If IsNothing(reader) = False Then reader.Close()
        End Try

    End Sub

#End Region

    '退出
    Private Sub Btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncancel.Click
        ' When the form is shown modally, setting DialogResult closes it and returns Cancel to the
        ' caller.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Select_Rec()
    End Sub

    Private Sub DGV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.Click
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选持一笔要挂单记录！")
            Return
        End If
        ' A click both records the number and refreshes the item grid.
        TC_REC_djbh = DGV.CurrentRow.Cells("挂单单号").Value
        dgvmx_load(TC_REC_djbh) '明细
    End Sub

    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Select_Rec()
    End Sub

    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Space
                Select_Rec()
        End Select
    End Sub


    ''' <summary>
    ''' Shared by the OK button, F2, a double click, Enter and Space. It asks for confirmation and
    ''' warns that the record won't be kept after it is popped.
    ''' </summary>
    Private Sub Select_Rec()
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选持一笔要弹出的记录！")
            Return
        End If

        If MessageBox.Show("您确认要弹出  " & DGV.CurrentRow.Cells("挂单单号").Value.ToString & "  交易吗？" & vbCr & _
            "注:弹出后此笔记录将不再保留！", "弹出", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The number comes from the highlighted row, so the caller knows which record to resume.
        TC_REC_djbh = DGV.CurrentRow.Cells("挂单单号").Value
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmqt_jytc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DGVHeight_Add()
    End Sub
    ''' <summary>
    ''' Enlarges each header row by a factor of 1.8, e.g. a height of 22 becomes 39.6 and is stored
    ''' as 40. It runs only on Shown, so rows reloaded after a delete keep their default height.
    ''' </summary>
    Private Sub DGVHeight_Add()
        If DGV.DataSource Is Nothing Then Exit Sub
        For y As Integer = 0 To DGV.Rows.Count - 1
            DGV.Rows(y).Height = DGV.Rows(y).Height * 1.8
        Next
    End Sub

    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选择一笔挂单记录！")
            Return
        End If

        TC_REC_djbh = DGV.CurrentRow.Cells("挂单单号").Value

        If MessageBox.Show("您确认要删除这笔挂单吗?" & vbCrLf & vbCrLf & _
            "单号:" & TC_REC_djbh, "删除挂单", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim JyGQ_REC As New _JYGQ_REC
        ' Deletes the record by its number; no result is checked.
        JYGQ_del_simp(TC_REC_djbh)

        ' Rebuilds both tables before reading again; if the read then returns False, Dgv_Load
        ' closes the form.
        Dgv_init()
        Dgv_Load()
    End Sub
End Class
