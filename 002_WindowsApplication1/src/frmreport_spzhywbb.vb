Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.Mdl_全局变量
''' <summary>
''' A product business report form. Find_sp pivots stock movements into one column per business type
''' beside each product. The filter panel's height and the product filter's visibility follow
''' Find_SP_Window_FLag.
''' </summary>
Public Class frmreport_spzhywbb
    ''' <summary>
    ''' This grid helper is configured again on every Find_sp run: table, grid, totals columns and
    ''' row numbering. Header clicks are also passed to it.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Find_sp replaces this table on every search. The totals row sits at its end after binding.
    ''' </summary>
    Private Dt As New DataTable()
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' If the employee lacks this report permission, the form closes inside its own constructor
        ' and the product filter is never filled.
        If Not OC_Check_Ygqx("报表_商品综合业务报表") Then Me.Close() : Exit Sub
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)               '填充商品过滤界面
    End Sub
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()
        Call Fill_Ck(Me.cmbck, "", True, True, True)
        Call Fill_StoreName(cmbStoreName, True, True, True)       '填充门店名称
        ' The field is False at this point, so assigning it to itself runs the setter once. That
        ' brings the button caption, the filter visibility and the panel height into the hidden
        ' state.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub

    ''' <summary>
    ''' Find_sp reads this backing field directly. Product conditions go into the query only while
    ''' it is True.
    ''' </summary>
    Private Find_SP_Window_FLag As Boolean = False
    ''' <summary>
    ''' Shows or hides the product conditions; they count only while shown.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)             '查找商品条件 过滤界面
            Find_SP_Window_FLag = value
            ' The caption names what the next click will do: hide the filter while it is shown,
            ' add it while it is hidden.
            btnfind_sp.Text = IIf(value, "隐藏商品筛选条件▲", "增加商品筛选条件▼")
            UC_find_windows_sp1.Visible = value
            ' With the filter at Top 30 and Height 120, the panel is 154 high when shown and 34
            ' when hidden. The extra 4 is added in both cases.
            Pan_find.Height = IIf(value, UC_find_windows_sp1.Top + UC_find_windows_sp1.Height, UC_find_windows_sp1.Top) + 4
        End Set
    End Property
    Private Sub btnfind_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_sp.Click
        ' Each click flips the flag through the property, so the caption, visibility and height
        ' change together.
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' While the filter is hidden the panel keeps its collapsed height, so a resize only
        ' matters when the filter is shown.
        If Find_SP_Window_FLag Then Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height + 4
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' One row for each product moved in the period, with the quantity of each kind of business
    ''' from the stock movements (in positive, out negative) and the product's stock now.
    ''' </summary>
    Public Sub Find_sp()
        ' The grid is unbound first, so a failed query leaves it empty rather than showing old
        ' results.
        Me.DGV.DataSource = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Parameters are positional "?" markers. Every condition appended below must add its
            ' value to Para in the same order as its marker.
            Dim Sql As String = "select mx.bkid,mx.业务,sum(mx.数量) as 数量 from 库存动态表 as mx left join bookinfo on mx.bkid=bookinfo.bkid where mx.日期 between ? and ?"
            Dim Para As New List(Of Object) From {DTPrq1.Value, DTPrq2.Value}
            ' An empty entry or "所有仓库" means no warehouse filter. The store check below works the
            ' same way with "所有门店".
            If cmbck.Text <> "所有仓库" And cmbck.Text <> "" Then Sql &= " and mx.仓库 = ?" : Para.Add(cmbck.Text)
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then Sql &= " and mx.门店名称 = ?" : Para.Add(cmbStoreName.Text)
            If Find_SP_Window_FLag Then
                ' The product filter builds its own SQL fragment from the chosen store and
                ' warehouse. An empty fragment adds no condition.
                Dim csqlstr As String = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                If csqlstr <> "" Then Sql &= " and " & csqlstr
            End If
            ' Yw holds one row per product and business type, with the summed quantity.
            Dim Yw As DataTable = Get_CNmain_Dt(Sql & " group by mx.bkid,mx.业务", Para.ToArray())

            ' The product list is filtered by date range only. Products whose movements fall
            ' outside the other filters are therefore dropped in the loop below. 当前库存 is
            ' bookinfo's quantity now, not a figure for the period.
            Dt = Get_CNmain_Dt("select bkid,条形码,品名,类别,单位,单价,数量 as 当前库存 from bookinfo where bkid in (select distinct bkid from 库存动态表 where 日期 between ? and ?) order by 品名", DTPrq1.Value, DTPrq2.Value)
            ' These eight business types get their own columns. Every other business value is
            ' added into 其它.
            Dim Ywcols As String() = {YwDj_Type.Jh_zsd, YwDj_Type.Pf_zsd, YwDj_Type.Lsd, YwDj_Type.By_zsd, YwDj_Type.Bs_zsd, YwDj_Type.Pd_zsd, YwDj_Type.Zc_zsd, YwDj_Type.Db_zsd}
            For Each c As String In Ywcols
                Dt.Columns.Add(c, GetType(Decimal))
            Next
            Dt.Columns.Add("其它", GetType(Decimal))
            ' Products the warehouse, store or product conditions leave out have no movement here.
            For i As Integer = Dt.Rows.Count - 1 To 0 Step -1
                Dim dr As DataRow = Dt.Rows(i)
                Dim Rows() As DataRow = Yw.Select("bkid=" & CLng(dr("bkid")))
                If Rows.Length = 0 Then Dt.Rows.RemoveAt(i) : Continue For
                For Each c As String In Ywcols
                    ' The new columns start as DBNull, so they are zeroed before the += below adds
                    ' to them.
                    dr(c) = 0
                Next
                dr("其它") = 0
                For Each r As DataRow In Rows
                    Dim col As String = IIf(Array.IndexOf(Ywcols, r("业务").ToString) >= 0, r("业务").ToString, "其它")
                    ' Two rows whose business types are not in Ywcols, with quantities 3 and -2,
                    ' leave 其它 at 1.
                    dr(col) += OC_DbFiledVal_Ret_DecimalVal(r("数量"))
                Next
            Next

            ' The totals row sums the eight business columns, 其它 and 当前库存.
            Dim hjcols As New List(Of String)(Ywcols) From {"其它", "当前库存"}
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = "品名"
            CLass_Dgv.T_Sumcol_hjcols = hjcols.ToArray()
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            ' The totals row is added to Dt before binding, so it becomes the grid's last row.
            ' btnlooksp_Click refuses that row for this reason.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            ' A failure shows its message and leaves the grid unbound. Finally still restores the
            ' cursor.
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品综合业务报表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        ' The print form's constructor may already have closed it, so a disposed form is not
        ' shown.
        If prn Is Nothing OrElse prn.IsDisposed Then Exit Sub
        prn.ShowDialog()
        prn.Dispose()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fmenu As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        ' The grid menu opens at the mouse pointer.
        fmenu.Left = MousePosition.X
        fmenu.Top = MousePosition.Y
        fmenu.ShowDialog()
        fmenu.Dispose()
    End Sub

    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click, DGV.DoubleClick
        ' The last grid row is the totals row, not a product, so it is treated like having no
        ' selection.
        If Me.DGV.CurrentRow Is Nothing OrElse Me.DGV.CurrentRow.Index = Me.DGV.Rows.Count - 1 Then MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information) : Exit Sub
        Dim Class_SP As New Class_SP
        Call Class_SP.OPEN_window_SP_Look(OC_DbFiledVal_Ret_LongVal(Me.DGV.CurrentRow.Cells("bkid").Value))
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Right-clicks are handed to the shared grid routine with the screen mouse position.
        If e.Button() = MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
