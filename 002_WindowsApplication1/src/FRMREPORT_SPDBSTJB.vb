' Builds the product transfer-quantity report: either a detail list per customer and product or
' one row per product with summed quantities. Rows can be narrowed to one customer and, when the
' product filter panel is open, by its conditions. Find_sp_mx and Find_sp_hz build the SQL, run it
' through CNmain and hand the reader to CLass_Dgv, which fills a DataTable, appends a total row
' and binds the grid. The property Find_SP_Window_FLag_SetAndRet is the single place that changes
' the panel flag and redoes the layout. Double-clicking a row opens the transfer document search
' for that product.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmreport_spdbstjb
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by both queries and by column-header sorting, so sorting acts on whatever the last
    ''' query loaded.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable
    ''' <summary>
    ''' Decides both whether the product filter panel is visible and whether its SQL condition is
    ''' added to a query.
    ''' </summary>
    Private Find_SP_Window_FLag As Boolean = False

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        ' Without this permission the form closes itself and construction stops here.
        If OC_Check_Ygqx("调拨单_查看单据", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub me_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Runs the stored flag through the property setter so the button text and panel heights
        ' match it on first display.
        Me.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub

    Private Sub btnfind_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_sp.Click
        Me.Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' Every assignment redraws the panels, even when the value does not change.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal Value As Boolean)
            Find_SP_Window_FLag = Value
            Call Find_SP_Windows_Disp()
        End Set
    End Property

    ''' <summary>
    ''' Keeps the outer panels tall enough to show the whole filter control when it grows or
    ''' shrinks.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        Pansp.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        Me.Pan_find.Height = Pansp.Height + Pansp.Top
    End Sub
    ''' <summary>
    ''' Example: with the filter control at Top 5 and Height 100, Pansp becomes 105 high; with Pansp
    ''' at Top 40, Pan_find becomes 145. When hidden, Pan_find shrinks to the height of pandj.
    ''' </summary>
    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            Pansp.Visible = False
            Me.Pan_find.Height = pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            Pansp.Visible = True
            Pansp.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
            Me.Pan_find.Height = Pansp.Top + Pansp.Height()
        End If
    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Uc_kh1.Fill_Val(False, BtnFind)
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The grid's data is printed under a key made from the form name and grid name.
        Dim xsfrm As New Frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品调拨数统计表", "")
        If xsfrm Is Nothing OrElse xsfrm.IsDisposed Then
            Exit Sub
        End If
        xsfrm.ShowDialog()
        xsfrm.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        If optdispmode_MX.Checked = True Then
            Call Find_sp_mx()
        Else
            Call Find_sp_hz()
        End If
    End Sub

    ''' <summary>
    ''' The inner query joins transfer rows to product data and applies the customer and product
    ''' filters, so filter conditions refer to the inner tables. The outer query adds the customer
    ''' name and sorts by customer, then product name.
    ''' </summary>
    Public Sub Find_sp_mx()
        DGV.DataSource = Nothing
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Dim conlist As String = "品名"
        Dim sumcollist() As String = {"数量"}
        Dim SQLquery_Find As String = ""
        Cursor = Cursors.WaitCursor
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dim sqlstr As String = ""
            Dim GotWhere As Boolean = False
            sqlstr = "select 商品调拨数.bkid,条形码,品名,类别,单位,bookinfo.单价,客户编号,商品调拨数.数量 from 商品调拨数 left join bookinfo on  商品调拨数.bkid=bookinfo.bkid "

            If Uc_kh1.GetBh() <> "" Then
                GotWhere = True
                ' Single quotes are doubled so a code such as A'1 becomes 'A''1' in the SQL.
                sqlstr = sqlstr & " where 客户编号='" & Replace(Uc_kh1.GetBh(), "'", "''") & "'"
            End If
            If Find_SP_Window_FLag = True Then
                SQLquery_Find = UC_find_windows_sp1.Get_SQLstr("", "")
            End If
            If SQLquery_Find <> "" Then
                ' Uses "and" only when the customer condition already opened a where clause.
                sqlstr &= IIf(GotWhere = True, " and  ", " where ") & SQLquery_Find
            End If
            sqlstr = "select kh.客户,bkid,条形码,品名, sp.类别,单位,单价,sp.数量 from (" & sqlstr & ") as  sp left join 客户信息 as kh on sp.客户编号=kh.客户编号"
            sqlstr &= " order by 客户,品名"

            ' The steps must stay in this order: set the CLass_Dgv properties, fill the table from
            ' the reader, add the total row summing 数量 with its label in 品名, then bind to the
            ' grid.
            CNmain.RunSql(sqlstr, Reader)
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Reader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = conlist
            CLass_Dgv.T_Sumcol_hjcols = sumcollist
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Call Check_Qx()
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed whether or not the query or table fill failed.
            If IsNothing(Reader) = False Then
                Reader.Close()
            End If
            Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Quantities are summed per bkid inside a subquery filtered by customer. Product data is
    ''' joined afterwards, and the product filter is applied to that outer query.
    ''' </summary>
    Public Sub Find_sp_hz()
        DGV.DataSource = Nothing
        Dim Reader As OleDb.OleDbDataReader = Nothing
        Dim conlist As String = "品名"
        Dim sumcollist() As String = {"数量"}
        Dim SQLquery_Find As String = ""
        Cursor = Cursors.WaitCursor
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dim sqlstr As String = ""
            Dim GotWhere As Boolean = False
            sqlstr = "select bkid,sum(数量) as 数量 from 商品调拨数   "

            If Uc_kh1.GetBh() <> "" Then
                GotWhere = True
                sqlstr = sqlstr & " where 客户编号='" & Replace(Uc_kh1.GetBh(), "'", "''") & "'"
            End If
            sqlstr &= " group by bkid"
            sqlstr = "select bookinfo.bkid,条形码,品名,类别,单位,bookinfo.单价,dbs.数量 from (" & sqlstr & ") as dbs left join bookinfo on  dbs.bkid=bookinfo.bkid "
            ' The customer condition sits inside the subquery, so the outer query still needs its
            ' own "where".
            GotWhere = False
            If Find_SP_Window_FLag = True Then
                SQLquery_Find = UC_find_windows_sp1.Get_SQLstr("", "")
            End If
            If SQLquery_Find <> "" Then
                sqlstr &= IIf(GotWhere = True, " and  ", " where ") & SQLquery_Find
            End If
            sqlstr &= "  order by bookinfo.品名"

            CNmain.RunSql(sqlstr, Reader)
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Reader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = conlist
            CLass_Dgv.T_Sumcol_hjcols = sumcollist
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Call Check_Qx()
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(Reader) = False Then
                Reader.Close()
            End If
            Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        Call Set_DGV_YgQx(DGV, New String() {}, New String() {})
    End Sub


    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub lookmx()
        Dim bkid As Long
        ' The last grid row is treated as the total row, so it and an empty selection give bkid 0.
        If IsNothing(DGV.CurrentRow) = True OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            bkid = 0
        Else
            ' Both query modes return a bkid column, so this works in detail and summary modes.
            bkid = DGV.CurrentRow.Cells("bkid").Value
        End If
        Dim frm As New Frmkcdb_find
        If frm Is Nothing OrElse frm.IsDisposed Then
            Exit Sub
        End If
        frm.Show()
        ' A product row lists the transfer documents that hold that product; the total row opens
        ' the window unqueried.
        If bkid <> 0 Then frm.Find_sp("outform_in_sqlstr", "[bookinfo].[bkid]=" & bkid)

    End Sub
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click
        Call lookmx()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Call lookmx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is handed to CLass_Dgv, which holds the loaded table.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then  '判断你点的是不是右键
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
