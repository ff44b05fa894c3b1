' Summarises distribution records held by the calling input form (ftsff.Rec_ck) by warehouse, and
' lists the item lines for whichever warehouse the user picks. Load_kh groups the records into
' per-warehouse totals plus a final "所有仓库" grand-total row. Clicking a summary row passes its
' warehouse name to disp_bk, which rebuilds the detail table from the same records. Option Compare
' Text makes the warehouse-name comparisons in both methods case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmtsff_tj_ck
    Dim Dtkh As DataTable
    Dim Dtbk As DataTable
    ''' <summary>
    ''' The input form whose Rec_ck array both Load_kh and disp_bk read; it must already be filled
    ''' before this form loads.
    ''' </summary>
    Dim ftsff As frmtsff_input_ck
    Dim KH As New Class_Kh
    Dim SP As New Class_SP

    ''' <summary>
    ''' Per-warehouse accumulator: quantity, 码洋 total and 实洋 total.
    ''' </summary>
    Structure Ckhj
        Dim ck As String
        Dim sl As Decimal
        Dim hjmy As Decimal
        Dim hjsy As Decimal
    End Structure
    Sub New(ByRef _ftsff As frmtsff_input_ck)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ftsff = _ftsff
    End Sub
    ''' <summary>
    ''' Groups records by warehouse with a linear search over dc. For example, records A(sl 2), B(sl
    ''' 1), A(sl 3) give dc = [A:5, B:1], then a grand-total row with sl 6.
    ''' </summary>
    Private Sub Load_kh()

        Dgvkh_init()
        If ftsff.Rec_ck Is Nothing Then Exit Sub


        Dim dc() As Ckhj
        ' Index of the last used dc slot; -1 means empty, so the inner search loop does not run
        ' for the first record.
        Dim ckji As Integer = -1
        For n = 0 To ftsff.Rec_ck.GetUpperBound(0)

            Dim kzai As Boolean = False
            For i = 0 To ckji
                If dc(i).ck = ftsff.Rec_ck(n).Ck Then
                    kzai = True
                    dc(i).sl += ftsff.Rec_ck(n).Sl
                    dc(i).hjmy += ftsff.Rec_ck(n).FFMy
                    dc(i).hjsy += ftsff.Rec_ck(n).FFSy
                    Exit For
                End If
            Next

            If Not kzai Then
                ckji += 1
                ' Grows dc by one slot for each newly seen warehouse, keeping earlier totals.
                ReDim Preserve dc(ckji)
                dc(ckji).ck = ftsff.Rec_ck(n).Ck
                dc(ckji).sl = ftsff.Rec_ck(n).Sl
                dc(ckji).hjmy = ftsff.Rec_ck(n).FFMy
                dc(ckji).hjsy = ftsff.Rec_ck(n).FFSy

            End If
        Next
        Dim dr As DataRow

        Dim zj_slsum As Decimal
        Dim zj_hjmy As Decimal
        Dim zj_hjsy As Decimal

        For j = 0 To dc.GetUpperBound(0)

            dr = Dtkh.NewRow
            ' Rows.Count is read before Add, so numbering runs 1, 2, 3….
            dr.Item("序号") = Dtkh.Rows.Count + 1
            dr.Item("仓库") = dc(j).ck
            dr.Item("合计数量") = dc(j).sl
            dr.Item("合计码洋") = dc(j).hjmy
            dr.Item("合计实洋") = dc(j).hjsy
            Dtkh.Rows.Add(dr)

            zj_slsum += dc(j).sl
            zj_hjmy += dc(j).hjmy
            zj_hjsy += dc(j).hjsy
        Next
        ' The grand-total row uses the name "所有仓库", which disp_bk treats as "no warehouse filter".
        dr = Dtkh.NewRow
        dr.Item("序号") = Dtkh.Rows.Count + 1
        dr.Item("仓库") = "所有仓库"
        dr.Item("合计数量") = zj_slsum
        dr.Item("合计码洋") = zj_hjmy
        dr.Item("合计实洋") = zj_hjsy
        Dtkh.Rows.Add(dr)


        DGVck.DataSource = Dtkh

    End Sub
    ''' <summary>
    ''' Rebuilds Dtbk on every call, so earlier detail rows are discarded.
    ''' </summary>
    Private Sub disp_bk(ByVal Ck As String)


        Dgvbk_init()

        If ftsff.Rec_ck Is Nothing Then Exit Sub

        ' Declared once outside the loop and reused for every row's product lookup.
        Dim Brcd As String = ""
        Dim spmc As String = ""
        Dim dw As String = ""
        Dim price As Decimal
        Dim pfprice As Decimal

        For n = 0 To ftsff.Rec_ck.GetUpperBound(0)

            ' With "所有仓库" every record passes; otherwise only records of the named warehouse pass.
            If Ck <> "所有仓库" Then
                If ftsff.Rec_ck(n).Ck <> Ck Then
                    Continue For
                End If
            End If

            ' Zero-quantity lines are left out here, though Load_kh still adds their amounts to
            ' the totals.
            If ftsff.Rec_ck(n).Sl = 0 Then Continue For

            Dim dr = Dtbk.NewRow
            dr.Item("序号") = Dtbk.Rows.Count + 1
            dr.Item("bkid") = ftsff.Rec_ck(n).bkid
            SP.Get_Sp_txm_mc_dw_dj(ftsff.Rec_ck(n).bkid, Brcd, spmc, dw, price, pfprice)
            dr.Item("仓库") = ftsff.Rec_ck(n).Ck
            dr.Item("条形码") = Brcd
            dr.Item("品名") = spmc
            dr.Item("单位") = dw
            dr.Item("数量") = ftsff.Rec_ck(n).Sl
            dr.Item("单价") = price
            dr.Item("码洋") = ftsff.Rec_ck(n).FFMy
            dr.Item("成本单价") = ftsff.Rec_ck(n).Cbdj
            dr.Item("实洋") = ftsff.Rec_ck(n).FFSy
            dr.Item("备注") = ftsff.Rec_ck(n).bz
            ' Makes one stock lookup per listed row, for that book in that row's warehouse.
            dr.Item("仓库库存数量") = SP.Get_SP_KCSL(ftsff.Rec_ck(n).bkid, ftsff.Rec_ck(n).Ck)
            Dtbk.Rows.Add(dr)
        Next

        DGVbk.DataSource = Dtbk

    End Sub

    Private Sub Dgvkh_init()

        ' A fresh table on each call, so a reload starts empty.
        Dtkh = New DataTable
        Dtkh.Columns.Add("序号", Type.GetType("System.Int32"))
        Dtkh.Columns.Add("仓库", Type.GetType("System.String"))
        Dtkh.Columns.Add("合计数量", Type.GetType("System.Decimal"))
        Dtkh.Columns.Add("合计码洋", Type.GetType("System.Decimal"))
        Dtkh.Columns.Add("合计实洋", Type.GetType("System.Decimal"))

        Dim DGVzqk_set As New Class_SQLRD_DT_DGV
        DGVzqk_set.T_SQLreader = Nothing
        DGVzqk_set.T_Dt = Dtkh
        DGVzqk_set.T_Dgv = DGVck
        DGVzqk_set.T_Add_NO = True
        DGVzqk_set.T_RowHeadersVisible = False
        DGVzqk_set.T_Sumcol_Text = ""
        DGVzqk_set.T_Sumcol_hjcols = {}
        DGVzqk_set.T_table_Name = ""
        DGVzqk_set.OC_Dt_To_Dgv()

        ' Set after the helper call, so both grids end up showing row headers whatever the helper
        ' set.
        DGVck.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True
    End Sub
    Private Sub Dgvbk_init()

        Dtbk = New DataTable
        Dtbk.Columns.Add("序号", Type.GetType("System.Int32"))
        Dtbk.Columns.Add("仓库", Type.GetType("System.String"))
        Dtbk.Columns.Add("bkid", Type.GetType("System.Int64"))
        Dtbk.Columns.Add("条形码", Type.GetType("System.String"))
        Dtbk.Columns.Add("品名", Type.GetType("System.String"))
        Dtbk.Columns.Add("单位", Type.GetType("System.String"))
        Dtbk.Columns.Add("数量", Type.GetType("System.Decimal"))
        Dtbk.Columns.Add("单价", Type.GetType("System.Decimal"))
        Dtbk.Columns.Add("码洋", Type.GetType("System.Decimal"))
        Dtbk.Columns.Add("成本单价", Type.GetType("System.Decimal"))
        Dtbk.Columns.Add("实洋", Type.GetType("System.Decimal"))
        Dtbk.Columns.Add("备注", Type.GetType("System.String"))
        Dtbk.Columns.Add("仓库库存数量", Type.GetType("System.Decimal"))

        Dim DGVzqk_set As New Class_SQLRD_DT_DGV
        DGVzqk_set.T_SQLreader = Nothing
        DGVzqk_set.T_Dt = Dtbk
        DGVzqk_set.T_Dgv = DGVbk
        DGVzqk_set.T_Add_NO = True
        DGVzqk_set.T_RowHeadersVisible = False
        DGVzqk_set.T_Sumcol_Text = ""
        DGVzqk_set.T_Sumcol_hjcols = {}
        DGVzqk_set.T_table_Name = ""
        DGVzqk_set.OC_Dt_To_Dgv()
        DGVck.RowHeadersVisible = True
        DGVbk.RowHeadersVisible = True
    End Sub
    ''' <summary>
    ''' The summary is built first; the detail grid is then initialised empty so its columns appear
    ''' before any click.
    ''' </summary>
    Private Sub frmtsff_tj_kh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_kh()
        Dgvbk_init()
    End Sub

    Private Sub DGVkh_Click(sender As Object, e As EventArgs) Handles DGVck.Click
        If DGVck.CurrentRow Is Nothing Then Exit Sub

        ' Clicking the grand-total row passes "所有仓库", which lists the items from every warehouse.
        Dim kh = DGVck.CurrentRow.Cells("仓库").Value.ToString
        disp_bk(kh)
    End Sub

    Private Sub BtnPrnck_Click(sender As Object, e As EventArgs) Handles BtnPrnck.Click

        ' The print dialog receives the grid, a key made of form and grid names, and a title. It
        ' is shown modally and disposed afterwards.
        Dim frm = New frmprndgv(DGVck, Me.Name & "." & DGVck.Name, "分发门店仓库", "")
        If frm Is Nothing OrElse frm.IsDisposed = True Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub BtnPrnbk_Click(sender As Object, e As EventArgs) Handles BtnPrnbk.Click

        Dim frm = New frmprndgv(DGVbk, Me.Name & "." & DGVbk.Name, "分发门店仓库的图书", "")
        If frm Is Nothing OrElse frm.IsDisposed = True Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnlook_sp_Click(sender As Object, e As EventArgs) Handles btnlook_sp.Click
        If DGVbk.CurrentRow Is Nothing Then Exit Sub
        ' The cell value is converted to Long for the product viewer.
        Dim bkid As Long = DGVbk.CurrentRow.Cells("bkid").Value
        SP.OPEN_window_SP_Look(bkid)
    End Sub

    ''' <summary>
    ''' One handler serves right-clicks on both grids and passes the sender along.
    ''' </summary>
    Private Sub DGVbk_MouseUp(sender As Object, e As MouseEventArgs) Handles DGVbk.MouseUp, DGVck.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub
End Class
