' Summarises the distribution records in the input form's Rec_kh array, which is reread on every
' refresh. Load_kh merges the records by customer code into DGVkh and appends a grand-total row.
' Clicking a customer row calls disp_bk, which lists that customer's lines in DGVbk, with stock
' for the warehouse chosen in cmbck. Option Compare Text makes every string comparison here
' case-insensitive, so codes differing only by case merge into one customer.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmtsff_tj_kh
    Private Dtkh As DataTable
    Private Dtbk As DataTable
    ''' <summary>
    ''' Source form whose Rec_kh records feed both grids; stored once in the constructor.
    ''' </summary>
    Private ftsff As frmtsff_input_kh
    Private KH As New Class_Kh
    Private SP As New Class_SP
    ''' <summary>
    ''' Per-customer accumulator: bh is the customer code, sl sums Sl, hjmy sums FFMy and hjsy sums
    ''' FFSy.
    ''' </summary>
    Structure khhj
        Public bh As String
        Public sl As Decimal
        Public hjmy As Decimal
        Public hjsy As Decimal
    End Structure
    Sub New(ByRef _ftsff As frmtsff_input_kh)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)


        ftsff = _ftsff

    End Sub
    Private Sub Load_kh()
        Dgvkh_init()

        ' With no records the grid keeps its columns but gets no rows, not even the grand-total
        ' row.
        If ftsff.Rec_kh Is Nothing Then Exit Sub
        Dim khlist() As khhj = Nothing
        ' khcount is khlist's upper bound; -1 means empty, so the inner search loop runs zero
        ' times for the first record.
        Dim khcount As Integer = -1
        For i As Integer = 0 To ftsff.Rec_kh.GetUpperBound(0)
            Dim flg As Boolean = False
            ' Linear search for an existing entry with the same code; for records A(Sl 2), B(Sl
            ' 1), A(Sl 3) the result is A with sl 5 and B with sl 1.
            For n As Integer = 0 To khcount
                If khlist(n).bh = ftsff.Rec_kh(i).khbh Then
                    flg = True
                    khlist(n).sl += ftsff.Rec_kh(i).Sl
                    khlist(n).hjmy += ftsff.Rec_kh(i).FFMy
                    khlist(n).hjsy += ftsff.Rec_kh(i).FFSy
                    Exit For
                End If
            Next
            If flg = False Then

                khcount += 1
                ' Grows the array by one, keeping earlier entries, only when a new customer code
                ' appears.
                ReDim Preserve khlist(khcount)
                khlist(khcount).bh = ftsff.Rec_kh(i).khbh
                khlist(khcount).sl = ftsff.Rec_kh(i).Sl
                khlist(khcount).hjmy = ftsff.Rec_kh(i).FFMy
                khlist(khcount).hjsy = ftsff.Rec_kh(i).FFSy
            End If
        Next
        Dim _dr As DataRow
        Dim zhjsl As Decimal = 0
        Dim zhjmy As Decimal = 0
        Dim zhjsy As Decimal = 0
        For i As Integer = 0 To khlist.GetUpperBound(0)
            _dr = Dtkh.NewRow
            ' Numbered from the current row count, so customers get 1..n and the grand-total row
            ' gets n+1.
            _dr("序号") = Dtkh.Rows.Count + 1
            _dr("编号") = khlist(i).bh
            _dr("名称") = KH.Get_kh_Mc(khlist(i).bh)
            _dr("合计数量") = khlist(i).sl
            _dr("合计码洋") = khlist(i).hjmy
            _dr("合计实洋") = khlist(i).hjsy
            Dtkh.Rows.Add(_dr)
            ' Running totals over all customers feed the final row.
            zhjsl += khlist(i).sl
            zhjmy += khlist(i).hjmy
            zhjsy += khlist(i).hjsy
        Next
        ' The grand-total row uses 所有客户 as its code, which disp_bk treats as no filter and
        ' btnlook_kh_Click refuses to open.
        _dr = Dtkh.NewRow
        _dr("序号") = Dtkh.Rows.Count + 1
        _dr("编号") = "所有客户"
        _dr("名称") = "所有客户"
        _dr("合计数量") = zhjsl
        _dr("合计码洋") = zhjmy
        _dr("合计实洋") = zhjsy
        Dtkh.Rows.Add(_dr)
        DGVkh.DataSource = Dtkh
    End Sub

    Private Sub disp_bk(ByVal khbh As String)

        ' Rebuilds Dtbk so rows from the previous customer are discarded.
        Dgvbk_init()

        If ftsff.Rec_kh Is Nothing Then Exit Sub
        Dim sptxm As String = ""
        Dim spmc As String = ""
        Dim spdw As String = ""
        Dim spdj As Decimal = 0
        Dim spkcsl As Decimal = 0
        Dim _dr As DataRow
        For i As Integer = 0 To ftsff.Rec_kh.GetUpperBound(0)
            ' For 所有客户 every customer's lines are listed; otherwise only matching codes.
            If khbh <> "所有客户" Then
                If ftsff.Rec_kh(i).khbh <> khbh Then Continue For
            End If
            ' Lines with zero quantity are left out of the detail grid.
            If ftsff.Rec_kh(i).Sl = 0 Then Continue For
            _dr = Dtbk.NewRow
            _dr("序号") = Dtbk.Rows.Count + 1
            _dr("bkid") = ftsff.Rec_kh(i).bkid
            ' The reused locals are passed to this lookup by bkid, and their values are then
            ' written into the row's product columns.
            SP.Get_Sp_txm_mc_dw_dj(ftsff.Rec_kh(i).bkid, sptxm, spmc, spdw, spdj, spkcsl)
            _dr("客户编号") = ftsff.Rec_kh(i).khbh
            _dr("客户名称") = KH.Get_kh_Mc(ftsff.Rec_kh(i).khbh)
            _dr("条形码") = sptxm
            _dr("品名") = spmc
            _dr("单位") = spdw
            _dr("单价") = spdj
            _dr("数量") = ftsff.Rec_kh(i).Sl
            _dr("折扣") = ftsff.Rec_kh(i).zk
            _dr("码洋") = ftsff.Rec_kh(i).FFMy
            _dr("实洋") = ftsff.Rec_kh(i).FFSy
            _dr("备注") = ftsff.Rec_kh(i).bz
            ' Stock comes from the warehouse named in cmbck, not from spkcsl;
            ' cmbck_SelectedIndexChanged rewrites only this column.
            _dr("库存数量") = SP.Get_SP_KCSL(ftsff.Rec_kh(i).bkid, cmbck.Text)
            Dtbk.Rows.Add(_dr)
        Next

        DGVbk.DataSource = Dtbk

    End Sub
    ''' <summary>
    ''' A new DataTable on each call keeps a reload from duplicating rows; the helper binds it to
    ''' DGVkh.
    ''' </summary>
    Private Sub Dgvkh_init()

        Dtkh = New DataTable
        Dtkh.Columns.Add("序号", GetType(Integer))
        Dtkh.Columns.Add("编号", GetType(String))
        Dtkh.Columns.Add("名称", GetType(String))
        Dtkh.Columns.Add("合计数量", GetType(Decimal))
        Dtkh.Columns.Add("合计码洋", GetType(Decimal))
        Dtkh.Columns.Add("合计实洋", GetType(Decimal))

        Dim _Class_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        _Class_SQLRD_DT_DGV.T_SQLreader = Nothing
        _Class_SQLRD_DT_DGV.T_Dt = Dtkh
        _Class_SQLRD_DT_DGV.T_Dgv = DGVkh
        _Class_SQLRD_DT_DGV.T_Add_NO = True
        _Class_SQLRD_DT_DGV.T_RowHeadersVisible = False
        _Class_SQLRD_DT_DGV.T_Sumcol_Text = ""

        _Class_SQLRD_DT_DGV.T_Sumcol_hjcols = {}

        _Class_SQLRD_DT_DGV.T_table_Name = ""
        _Class_SQLRD_DT_DGV.OC_Dt_To_Dgv()
        ' The helper is told to hide row headers, so both grids turn them back on afterwards.
        DGVkh.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True
    End Sub
    Private Sub Dgvbk_init()
        Dtbk = New DataTable
        Dtbk.Columns.Add("序号", GetType(Integer))
        Dtbk.Columns.Add("客户编号", GetType(String))
        Dtbk.Columns.Add("客户名称", GetType(String))
        Dtbk.Columns.Add("bkid", GetType(Long))
        Dtbk.Columns.Add("条形码", GetType(String))
        Dtbk.Columns.Add("品名", GetType(String))
        Dtbk.Columns.Add("单位", GetType(String))
        Dtbk.Columns.Add("单价", GetType(Decimal))
        Dtbk.Columns.Add("数量", GetType(Decimal))
        Dtbk.Columns.Add("折扣", GetType(Decimal))
        Dtbk.Columns.Add("码洋", GetType(Decimal))
        Dtbk.Columns.Add("实洋", GetType(Decimal))
        Dtbk.Columns.Add("备注", GetType(String))
        Dtbk.Columns.Add("库存数量", GetType(Decimal))

        Dim _Class_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        _Class_SQLRD_DT_DGV.T_SQLreader = Nothing
        _Class_SQLRD_DT_DGV.T_Dt = Dtbk
        _Class_SQLRD_DT_DGV.T_Dgv = DGVbk
        _Class_SQLRD_DT_DGV.T_Add_NO = True
        _Class_SQLRD_DT_DGV.T_RowHeadersVisible = False
        _Class_SQLRD_DT_DGV.T_Sumcol_Text = ""

        _Class_SQLRD_DT_DGV.T_Sumcol_hjcols = {}

        _Class_SQLRD_DT_DGV.T_table_Name = ""
        _Class_SQLRD_DT_DGV.OC_Dt_To_Dgv()
        DGVkh.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True
    End Sub
    ''' <summary>
    ''' Fill_Ck runs first because disp_bk and the warehouse handler read cmbck.Text; Dgvbk_init
    ''' gives DGVbk its columns before any customer is clicked.
    ''' </summary>
    Private Sub frmtsff_tj_kh_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Fill_Ck(cmbck, YwDj_Type.Pf_zsd, False, True, True)
        Load_kh()
        Dgvbk_init()
    End Sub

    Private Sub cmbck_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbck.SelectedIndexChanged
        ' Before any customer click DGVbk has no rows, so nothing is refreshed.
        If DGVbk.Rows.Count > 0 Then
            Dim _sp As New Class_SP
            For i As Integer = 0 To DGVbk.Rows.Count - 1
                ' Updates cells in place using each row's bkid, leaving every other column and the
                ' row order unchanged.
                DGVbk.Rows(i).Cells("库存数量").Value = _sp.Get_SP_KCSL(CLng(DGVbk.Rows(i).Cells("bkid").Value), cmbck.Text)
            Next
        End If
    End Sub
    Private Sub DGVkh_Click(sender As Object, e As EventArgs) Handles DGVkh.Click

        ' Clicks that leave no current row, such as on an empty grid, are ignored.
        If DGVkh.CurrentRow Is Nothing = True Then Exit Sub

        ' The code cell is passed to disp_bk; for the last row it is 所有客户.
        Dim khbh As String = DGVkh.CurrentRow.Cells("编号").Value.ToString
        disp_bk(khbh)
    End Sub

    Private Sub BtnPrnkh_Click(sender As Object, e As EventArgs) Handles BtnPrnkh.Click
        ' The second argument combines form and grid names, giving the print form a separate key
        ' for each grid.
        Dim _frmprndgv As New frmprndgv(DGVkh, Me.Name & "." & DGVkh.Name, "分发客户", "")
        If _frmprndgv Is Nothing = True OrElse _frmprndgv.IsDisposed = True Then Exit Sub
        _frmprndgv.ShowDialog()
        _frmprndgv.Dispose()
    End Sub

    Private Sub BtnPrnbk_Click(sender As Object, e As EventArgs) Handles BtnPrnbk.Click

        Dim _frmprndgv As New frmprndgv(DGVbk, Me.Name & "." & DGVbk.Name, "分发客户的图书", "")
        If _frmprndgv Is Nothing = True OrElse _frmprndgv.IsDisposed = True Then Exit Sub
        _frmprndgv.ShowDialog()
        _frmprndgv.Dispose()


    End Sub

    Private Sub btnlook_sp_Click(sender As Object, e As EventArgs) Handles btnlook_sp.Click

        If DGVbk.CurrentRow Is Nothing = True Then Exit Sub
        ' bkid is stored as Long in Dtbk, so the conversion matches the column type.
        Dim spid As Long = CLng(DGVbk.CurrentRow.Cells("bkid").Value)
        SP.OPEN_window_SP_Look(spid)

    End Sub


    Private Sub btnlook_kh_Click(sender As Object, e As EventArgs) Handles btnlook_kh.Click
        If DGVkh.CurrentRow Is Nothing = True Then Exit Sub
        Dim khbh As String = DGVkh.CurrentRow.Cells("编号").Value.ToString
        ' The grand-total row is not a real customer, so no detail window opens.
        If khbh = "所有客户" Then Exit Sub
        KH.OPEN_window_KH_Look(khbh)
    End Sub

    ''' <summary>
    ''' Both grids share this handler; only right-clicks are passed on with the grid that raised
    ''' them and the screen mouse position.
    ''' </summary>
    Private Sub DGVbk_MouseUp(sender As Object, e As MouseEventArgs) Handles DGVkh.MouseUp, DGVbk.MouseUp
        If e.Button = MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub


End Class
