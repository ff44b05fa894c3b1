Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
''' <summary>
''' Shows a report that sets each product's head-office retail and member discounts beside the
''' discounts stored per store in 分店价格表, with the prices both give. The constructor checks a
''' permission before anything else. Load fills the store list and ticks the valid-only filter.
''' Find_sp builds the query from the filters, adds four computed price columns and hands the table
''' to CLass_Dgv, which also receives the grid's header clicks. Printing and the column menu both
''' work on the grid, and the look button or a double-click opens the current row's product by its
''' bkid.
''' </summary>
Public Class FrmReport_Fdjgbjb
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable()
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' The permission check runs in the constructor, ahead of the Load handler.
        If Not OC_Check_Ygqx("报表_分店价格比较表") Then Me.Close() : Exit Sub
    End Sub
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Fill_StoreName(cmbStoreName, True, True, True)       '填充门店名称
        chkyx.Checked = True
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' Each store price of 分店价格表 beside the product's own discounts, with the retail and member
    ''' prices both give.
    ''' </summary>
    Public Sub Find_sp()
        Me.DGV.DataSource = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Sql As String = "select fd.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单价,bookinfo.零售折扣 as 总店零售折扣,bookinfo.会员折扣 as 总店会员折扣," &
                "fd.门店名称,fd.零售折扣 as 分店零售折扣,fd.会员折扣 as 分店会员折扣,fd.有效 from 分店价格表 as fd inner join bookinfo on fd.bkid=bookinfo.bkid where 1=1"
            Dim Para As New List(Of Object)
            ' A blank entry or 所有门店 means no store filter. The ? placeholders are positional, so
            ' each Para.Add must stay in the same order as its clause is appended.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then Sql &= " and fd.门店名称 = ?" : Para.Add(cmbStoreName.Text)
            If Txttxm.Text <> "" Then Sql &= " and bookinfo.条形码 = ?" : Para.Add(Txttxm.Text)
            ' Wrapping the text in % matches the name anywhere in 品名.
            If Txtspmc.Text <> "" Then Sql &= " and bookinfo.品名 like ?" : Para.Add("%" & Txtspmc.Text & "%")
            If chkyx.Checked Then Sql &= " and fd.有效 = true"
            Dt = Get_CNmain_Dt(Sql & " order by bookinfo.品名,fd.门店名称", Para.ToArray())
            ' These price columns are not in the query, so they are added to the returned table
            ' here and filled in the loop below.
            For Each c As String In {"总店零售价", "分店零售价", "总店会员价", "分店会员价"}
                Dt.Columns.Add(c, GetType(Decimal))
            Next
            For Each dr As DataRow In Dt.Rows
                Dim dj As Decimal = OC_DbFiledVal_Ret_DecimalVal(dr("单价"))
                ' Each price is 单价 times a discount. For example, 40 × 0.85 gives 34.00.
                ' Math.Round on a Decimal rounds half to even, so 12.345 becomes 12.34.
                dr("总店零售价") = Math.Round(dj * OC_DbFiledVal_Ret_DecimalVal(dr("总店零售折扣")), 2)
                dr("分店零售价") = Math.Round(dj * OC_DbFiledVal_Ret_DecimalVal(dr("分店零售折扣")), 2)
                dr("总店会员价") = Math.Round(dj * OC_DbFiledVal_Ret_DecimalVal(dr("总店会员折扣")), 2)
                dr("分店会员价") = Math.Round(dj * OC_DbFiledVal_Ret_DecimalVal(dr("分店会员折扣")), 2)
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            ' The form and grid name is the same key the print dialog gets below.
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "分店价格比较表", "")
        ' The dialog is skipped if it was already disposed during construction.
        If prn Is Nothing OrElse prn.IsDisposed Then Exit Sub
        prn.ShowDialog()
        prn.Dispose()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fmenu As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        fmenu.Left = MousePosition.X
        fmenu.Top = MousePosition.Y
        fmenu.ShowDialog()
        fmenu.Dispose()
    End Sub

    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click, DGV.DoubleClick
        If Me.DGV.CurrentRow Is Nothing Then MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information) : Exit Sub
        Dim Class_SP As New Class_SP
        ' The bkid cell exists because the query selects fd.bkid.
        Call Class_SP.OPEN_window_SP_Look(OC_DbFiledVal_Ret_LongVal(Me.DGV.CurrentRow.Cells("bkid").Value))
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button() = MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
