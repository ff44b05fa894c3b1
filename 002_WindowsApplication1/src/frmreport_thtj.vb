' Lists sales-type movements from 库存动态表 between two dates, either one row per document line
' (detail) or one row per product (summary). The constructor checks the user's permission, and
' Load fills the date pickers and the warehouse and store combos. The Find button, or switching
' the display-mode radio buttons, calls find_sp, which runs Find_sp_mx or Find_sp_hz. Both build
' SQL text from the same filters, load the result into the shared Dt, number the rows and hand Dt
' and DGV to CLass_Dgv, which adds a total row and binds the grid. Option Compare Text makes the
' string tests against "所有仓库" and "所有门店" case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL

Public Class frmreport_thtj

    ''' <summary>
    ''' One instance is reused by both queries and by the column-header click handler, which passes
    ''' it only a column index.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a new table on every query.
    ''' </summary>
    Private Dt As New DataTable

    ''' <summary>
    ''' 构造函数，调用界面初始化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Call InitializeComponent()

        Call SetIcon(Me)

        ' 登入分析:
        If OC_Check_Ygqx("报表_商品销售汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '这个窗体加载时，搜索条件默认
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Fill_Ck(cmbck, "", True, True, True)
        Fill_StoreName(cmbStoreName, True, True, True)

    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        ' The print preview gets the grid, a layout key built from form and grid names, and the
        ' date range as header text.
        Dim Frm As New frmprndgv(Me.DGV, Me.Name & "." & DGV.Name, "退货统计", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub


        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call find_sp()
    End Sub

    Private Sub find_sp()
        ' A False result from this check stops the query before either mode runs.
        If QEM_NORLEREL_msf_no_dispdata("kh") = False Then
            Exit Sub
        End If
        If Optdispmode_mx.Checked = True Then
            Call Find_sp_mx()
        End If

        If Optdispmode_tj.Checked = True Then
            Call Find_sp_hz()
        End If
    End Sub

    Sub Find_sp_mx()
        ' Only detail rows carry 单据编号 and 业务, so the open-document button is shown only in this
        ' mode.
        btnlookdj.Visible = True

        '2017.11.14 修改
        '销售汇总表，汇总单品销售情况
        '汇总：单品对应所有组的销售 ，不分批次，不分组

        '2018.3.8 兼容库存动态表
        If chkls.Checked = False And chkpf.Checked = False Then
            MessageBox.Show("至少需要选择一种业务!")
            Exit Sub
        End If

        Me.DGV.DataSource = Nothing

        Dim Sumcol_Text As String = "品名"
        Dim Sumcol_hjcols = {"数量", "金额"}

        Dim rd As OleDb.OleDbDataReader = Nothing
        Dim KeyField As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            Dim Sqlc As String = ""
            ' The left join keeps movements whose bkid has no bookinfo row; those rows show empty
            ' product columns.
            Sqlc = "select  dtb.业务,dtb.单位名称 as 客户,dtb.日期,dtb.单据编号,sp.bkid, sp.条形码,sp.品名,sp.类别,sp.其它属性2 as 供应商,sp.单位,dtb.数量 ,dtb.单价,dtb.折扣,dtb.金额,dtb.门店名称,dtb.仓库,dtb.工号,dtb.机器编号"
            Sqlc += " from  库存动态表 as dtb left join bookinfo as sp on dtb.bkid=sp.bkid "

            Sqlc = Sqlc & " where dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            ' Rows with zero or negative 数量 are excluded.
            Sqlc = Sqlc & " and dtb.数量>0"

            '2017.11.29 添加筛选条件
            If Me.chkls.Checked = True And Me.chkpf.Checked = True Then

                ' With both boxes checked, the three types Pf_zsd, Pf_cjtzd and Lsd are accepted;
                ' wholesale alone gives the first two.
                Sqlc = Sqlc & " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "','" & YwDj_Type.Lsd & "')"

            ElseIf Me.chkls.Checked = True Then
                Sqlc = Sqlc & " and dtb.业务  in ('" & YwDj_Type.Lsd & "')"

            ElseIf Me.chkpf.Checked = True Then
                Sqlc = Sqlc & " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
            End If

            ' "所有仓库" means no warehouse filter. Single quotes are doubled, so a name A'B is sent
            ' as A''B.
            If Me.cmbck.Text <> "所有仓库" Then
                Sqlc = Sqlc & " and dtb.仓库='" & Replace(Me.cmbck.Text, "'", "''") & "'"
            End If

            ' Unlike the warehouse, an empty store text also means no store filter.
            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                Sqlc = Sqlc & " and  dtb.门店名称 ='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If

            ' Newest documents come first, and lines of the same date are ordered by document
            ' number, descending.
            Sqlc = Sqlc & "   order by 日期 desc,单据编号 desc"

            If IsNothing(rd) = False Then
                rd.Close()
            End If

            '执行有返回查询，记得 rd.close()
            CNmain.RunSql(Sqlc, rd)

            '将 DataReader 里的所有内容写入 dt
            Dt = New DataTable : Dt.Load(rd)

            ' The sequence column goes in front, and numbering runs before OC_DT_Add_SumRow, so
            ' only query rows are numbered 1 to n.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            Dim Xh As Integer = 0
            For Each Dtrow As DataRow In Dt.Rows
                Xh = Xh + 1
                Dtrow("序号") = Xh
            Next

            ' The total row's label goes in the 品名 column, and totals are computed for 数量 and 金额.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            ' Runs after binding because it works on the grid's columns.
            Call Check_Qx()

        Catch ex As Exception
            ' The progress prompt is closed before the error box so it does not stay on screen;
            ' Finally closes it again.
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            ' The reader is closed on both success and failure.
            If IsNothing(rd) = False Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub


    Sub Find_sp_hz()
        btnlookdj.Visible = False

        '2017.11.14 修改
        '销售汇总表，汇总单品销售情况
        '汇总：单品对应所有组的销售 ，不分批次，不分组

        '2018.3.8 兼容库存动态表
        If chkls.Checked = False And chkpf.Checked = False Then
            MessageBox.Show("至少需要选择一种业务!")
            Exit Sub
        End If

        Me.DGV.DataSource = Nothing

        Dim Sumcol_Text As String = "品名"
        Dim Sumcol_hjcols = {"数量", "金额"}

        Dim rd As OleDb.OleDbDataReader = Nothing
        Dim KeyField As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            Dim Sqlmx As String = ""
            ' The inner query sums per bkid across every matching warehouse, store and document.
            ' For example, two rows for one product with 数量 3 and 2 become one row with 数量 5.
            Sqlmx = "select dtb.bkid,sum(dtb.数量) as 数量,sum(dtb.金额) as 金额"
            Sqlmx += " from  库存动态表 as dtb   "

            Sqlmx = Sqlmx & " where dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            Sqlmx = Sqlmx & " and dtb.数量>0"

            '2017.11.29 添加筛选条件
            If Me.chkls.Checked = True And Me.chkpf.Checked = True Then

                ' The summary also counts Pf_cjtzd rows, as the detail query does, so its totals
                ' match the detail view for the same filters.
                Sqlmx = Sqlmx & " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "','" & YwDj_Type.Lsd & "')"

            ElseIf Me.chkls.Checked = True Then
                Sqlmx = Sqlmx & " and dtb.业务  in ('" & YwDj_Type.Lsd & "')"

            ElseIf Me.chkpf.Checked = True Then
                Sqlmx = Sqlmx & " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
            End If

            If Me.cmbck.Text <> "所有仓库" Then
                Sqlmx = Sqlmx & " and dtb.仓库='" & Replace(Me.cmbck.Text, "'", "''") & "'"
            End If

            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                Sqlmx = Sqlmx & " and  dtb.门店名称 ='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If


            ' Grouping is by bkid alone, so each product appears once however many business types
            ' matched.
            Sqlmx = Sqlmx & " group by   bkid  "


            ' Product details are joined after aggregation, and the result is sorted by 品名. A bkid
            ' missing from bookinfo keeps its totals but has empty name columns.
            Sqlmx = "select sp.bkid,sp.条形码,sp.品名, sp.类别,sp.单位,mx.数量,mx.金额   from (" & Sqlmx & ") as mx left join bookinfo as sp on mx.bkid=sp.bkid order by 品名"

            If IsNothing(rd) = False Then
                rd.Close()
            End If

            '执行有返回查询，记得 rd.close()
            CNmain.RunSql(Sqlmx, rd)

            '将 DataReader 里的所有内容写入 dt
            Dt = New DataTable : Dt.Load(rd)

            ' Numbering and grid setup match the detail query, so both modes present the same
            ' column layout rules.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            Dim Xh As Integer = 0
            For Each Dtrow As DataRow In Dt.Rows
                Xh = Xh + 1
                Dtrow("序号") = Xh
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            Call Check_Qx()

        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            If IsNothing(rd) = False Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' 销售价格权限
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Check_Qx()
        ' Passes one column name to hide and an empty second list to the permission helper.
        Dim Dgv_Hide_Field = {"销售成本"}
        Set_DGV_YgQx(Me.DGV, Dgv_Hide_Field, New String() {})
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnlooksp_Click(sender As Object, e As EventArgs) Handles Btnlooksp.Click
        Call look_Doc()
    End Sub

    Private Sub btnlookdj_Click(sender As Object, e As EventArgs) Handles btnlookdj.Click

        ' In summary mode this does nothing, because the rows have no document number.
        If Optdispmode_tj.Checked = True Then

        Else
            Call Look_dj()
        End If
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' In detail mode a double-click opens the document; in summary mode it opens the product.
        If Optdispmode_mx.Checked = True Then  '商品库存-明细

            Call Look_dj()

        ElseIf Optdispmode_tj.Checked = True Then '商品库存-汇总

            Call look_Doc()
        End If

    End Sub

    Private Sub Look_dj()

        Dim Doc_no As String = ""
        Dim Doc_Ywxl As String = ""

        ' Reading cells needs a current row, so an empty selection only shows a prompt.
        If IsNothing(Me.DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        Doc_no = Me.DGV.CurrentRow.Cells("单据编号").Value.ToString
        Doc_Ywxl = Me.DGV.CurrentRow.Cells("业务").Value.ToString

        Call Look_YWDJ(Doc_Ywxl, Doc_no, False, False)
    End Sub

    Private Sub look_Doc()


        ' A row with an empty bkid, a movement whose product is no longer in bookinfo, opens
        ' nothing either.
        If DGV.CurrentRow Is Nothing OrElse Convert.ToString(DGV.CurrentRow.Cells("bkid").Value) = "" Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim CLass_SP As New Class_SP()
        ' The row at CurrentRow.Index is the current row itself; its bkid text is converted with
        ' CLng.
        CLass_SP.OPEN_window_SP_Look(CLng(Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("bkid").Value.ToString))

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub optlb_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_mx.CheckedChanged, Optdispmode_tj.CheckedChanged
        ' Skips the query while the form is not yet visible, for example when Checked is set
        ' during initialization.
        If Me.Visible = False Then Exit Sub

        ' Both the button being cleared and the one being set raise this event; only the newly
        ' checked one runs the query, so one switch gives one query.
        If DirectCast(sender, RadioButton).Checked = True Then
            Call find_sp()
        End If
    End Sub


    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button is passed on, with the screen mouse position, to the shared grid
        ' context handler.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
