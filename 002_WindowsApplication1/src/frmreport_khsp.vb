Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
''' <summary>
''' Customer sales report: Find_sp_mx sums the chosen customer's wholesale movements per product
''' over the date range, using positional ? parameters collected in Para. It passes the table to the
''' CLass_Dgv field, which adds a total row and fills DGV. The field keeps the last result for
''' header-click sorting, and the print dialog takes the grid plus a header naming the customer and
''' dates. The look button or a double-click opens the selected product.
''' </summary>
Public Class frmreport_khsp
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable()
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' Without the right the form closes and the constructor stops here.
        If Not OC_Check_Ygqx("报表_客户销售商品查询") Then Me.Close() : Exit Sub
    End Sub
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Uc_kh1.Fill_Val(False, BtnFind)
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp_mx()
    End Sub

    ''' <summary>
    ''' One row for each product the customer bought in the period: the quantity and amount of
    ''' its wholesale documents (returns count negative) and the product's stock now.
    ''' </summary>
    Public Sub Find_sp_mx()
        ' A customer code or a name is required; the code is preferred below when both are set.
        If Uc_kh1.GetBh = "" And Uc_kh1.Getmc = "" Then MsgBox("请先选择客户！") : Exit Sub
        Me.DGV.DataSource = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Movements carry sales as negative quantities, so they are negated: a sale of 5 (-5)
            ' and a return of 2 (+2) give 销售数量 3. The left join keeps movements whose bkid has no
            ' bookinfo row, with empty product columns.
            Dim Sql As String = "select mx.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单位,bookinfo.单价,sum(-mx.数量) as 销售数量,sum(-mx.金额) as 销售金额,bookinfo.数量 as 库存数量,bookinfo.出版社 " &
                " from 库存动态表 as mx left join bookinfo on mx.bkid=bookinfo.bkid where mx.日期 between ? and ? and mx.业务 = ?"
            ' Para must follow the order of the ? marks: start date, end date, document type, then
            ' the customer condition added next.
            Dim Para As New List(Of Object) From {DTPrq1.Value, DTPrq2.Value, Mdl_全局变量.YwDj_Type.Pf_zsd}
            If Uc_kh1.GetBh <> "" Then
                Sql &= " and mx.单位编号 = ?" : Para.Add(Uc_kh1.GetBh)
            Else
                Sql &= " and mx.单位名称 = ?" : Para.Add(Uc_kh1.Getmc)
            End If
            ' Every bookinfo column that is not aggregated is listed here, as the grouped select
            ' requires.
            Sql &= " group by mx.bkid,bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.单位,bookinfo.单价,bookinfo.数量,bookinfo.出版社 order by bookinfo.品名"
            Dt = Get_CNmain_Dt(Sql, Para.ToArray())

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = "品名"
            CLass_Dgv.T_Sumcol_hjcols = New String() {"销售数量", "销售金额", "库存数量"}
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The header takes the customer name and dates as shown in the controls now, not the
        ' values used by the last query.
        Dim prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "客户销售商品查询", "客户:" & Uc_kh1.Getmc & vbCrLf & "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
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
        ' The last grid row is treated as the total row and refused.
        If Me.DGV.CurrentRow Is Nothing OrElse Me.DGV.CurrentRow.Index = Me.DGV.Rows.Count - 1 Then MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information) : Exit Sub
        Dim Class_SP As New Class_SP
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
