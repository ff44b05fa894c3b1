' Shows a member top-up detail report that joins member recharge records with other money-in/out
' records over a date range. On load, default dates and the staff, store and member-category
' pickers are filled. Find_sp builds one or two SQL queries from the filter controls and, when
' both business boxes are ticked, combines them with UNION ALL. It then hands the reader to the
' CLass_Dgv helper, which fills the table, adds a totals row and binds the grid. The print,
' column-setting, sort and view-document handlers all work on that same grid.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmhyxx_hycz_find
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable

    Public Sub New()
        InitializeComponent()

        SetIcon(Me)

        ' If the staff number lacks this report's permission, the form closes while it is still
        ' being built.
        If Not OC_Check_Ygqx("报表_会员充值明细表", True, "") Then
            Me.Close() '工号的权限
        Else             '员工权限
        End If


    End Sub

    Private Sub me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default date range comes from the shared report start and end helpers; the three
        ' pickers are filled after it.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Yggh(cmbgh)

        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_hylb(cmbhylb)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print preview gets the grid, a layout key of form name plus grid name, a title, and
        ' a two-line header with the chosen start and end times.
        Dim T_frmprndgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "充值记录", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)

        ' If the print form is already disposed once built, nothing is shown.
        If T_frmprndgv Is Nothing OrElse T_frmprndgv.IsDisposed Then
            Exit Sub
        End If

        T_frmprndgv.ShowDialog()
        T_frmprndgv.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Sub Find_sp()

        ' These are the totals settings passed to CLass_Dgv: 金额 is the summed column and 会员卡号 is
        ' set as T_Sumcol_Text.
        Dim T_T_Sumcol_Text As String = "会员卡号"

        Dim T_Sumcol_hjcols() As String = {"金额"}



        Dim Str_filter_no As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Cursor = Cursors.WaitCursor
        Try
            SqlStr = "select 日期,单据编号,会员卡号,金额,结余,经手人,制单人,门店名称,机器编号,备注 from 会员充值记录表"
            ' Both queries format the two dates with OC_format_DateTime and wrap them in the same
            ' delimiters, so both cover the same range.
            Me.SqlStr = SqlStr & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Txtdjbh.Text <> "" Then
                ' Each text filter doubles single quotes so a quote typed by the user stays inside
                ' the SQL literal.
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            End If

            If cmbgh.Text <> "" Then
                SqlStr = SqlStr & " and 经手人 ='" & Replace(cmbgh.Text, "'", "''") & "'"
            End If

            ' The "所有门店" entry means no store filter.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If Me.txthykh.Text <> "" Then
                SqlStr = SqlStr & " and 会员卡号 ='" & Replace(Me.txthykh.Text, "'", "''") & "'"
            Else
                ' With no card number entered, rows with an empty card number are still left out.
                SqlStr = SqlStr & " and 会员卡号 <> ''"
            End If

            If Me.cmbhylb.Text <> "" Then
                ' A member category filter keeps only card numbers whose 会员信息 row has that
                ' category.
                Dim str_hk As String = "select 会员卡号 from 会员信息 where 会员类别='" & Replace(Me.cmbhylb.Text, "'", "''") & "'"
                SqlStr = SqlStr & " and 会员卡号 in (" & str_hk & ")"
            End If

            If Me.chkonly_zs.Checked Then
                SqlStr = SqlStr & " and 备注 like '%充值赠送%'"
            End If




            Dim SqlStr_crj As String = ""
            ' The columns mirror the recharge query in count and order so UNION ALL can line them
            ' up: the amount is negated, the balance is fixed at 0, and 工号 fills both staff
            ' columns.
            SqlStr_crj = "select 日期,单据类型_单据编号 as 单据编号,会员卡号,金额 * -1 as 金额,0 as 结余,工号,工号 as 制单人,门店名称,机器编号,备注 from 出入金记录"
            SqlStr_crj = SqlStr_crj & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Txtdjbh.Text <> "" Then
                SqlStr_crj = SqlStr_crj & " and [单据类型_单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            End If

            If cmbgh.Text <> "" Then
                SqlStr_crj = SqlStr_crj & " and 工号 ='" & Replace(cmbgh.Text, "'", "''") & "'"
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr_crj = SqlStr_crj & " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If Me.txthykh.Text <> "" Then
                SqlStr_crj = SqlStr_crj & " and 会员卡号 ='" & Replace(Me.txthykh.Text, "'", "''") & "'"
            Else

                SqlStr_crj = SqlStr_crj & " and 会员卡号 <> ''"
            End If

            If Me.cmbhylb.Text <> "" Then
                Dim str_hk As String = "select 会员卡号 from 会员信息 where 会员类别='" & Replace(Me.cmbhylb.Text, "'", "''") & "'"
                SqlStr_crj = SqlStr_crj & " and 会员卡号 in (" & str_hk & ")"
            End If
            ' Rows of the two document types YwDj_Type.Hycz and YwDj_Type.Sjyd are left out of the
            ' second query.
            SqlStr_crj = SqlStr_crj & " and 单据类型 <> '" & YwDj_Type.Hycz & "' and 单据类型 <> '" & YwDj_Type.Sjyd & "'"

            If Me.chkyw_cz.Checked = False And Me.chkyw_crj.Checked = False Then
                MessageBox.Show("请至少选择一种统计的业务！")
                ' Leaving here still runs the Finally block, so the cursor and progress prompt are
                ' reset.
                Exit Sub
            End If
            If Me.chkyw_cz.Checked = True And Me.chkyw_crj.Checked = True Then
                ' With both boxes ticked, the two queries are wrapped in parentheses and joined;
                ' with one ticked, only that query is kept.
                Me.SqlStr = "(" & SqlStr & ") union all (" & SqlStr_crj & ") "
            Else
                If Me.chkyw_cz.Checked = True Then
                    Me.SqlStr = SqlStr
                End If

                If Me.chkyw_crj.Checked = True Then
                    Me.SqlStr = SqlStr_crj
                End If
            End If


            ' The sort order is appended to whichever query was chosen, so newest dates come
            ' first.
            Me.SqlStr = SqlStr & " order by 日期 desc"


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            ' A new DataTable on each search keeps old rows from carrying over. CLass_Dgv then
            ' reads the reader into it, adds the totals row and shows it in the grid, in that
            ' order.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = T_T_Sumcol_Text

            CLass_Dgv.T_Sumcol_hjcols = T_Sumcol_hjcols

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name


            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("查找 会员充值记录表 出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed whether the query worked or failed.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting on a header click is left to the same helper that filled the grid.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click

        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim T_frmDgvMenu As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)

        ' The column-setting menu opens at the mouse position.
        T_frmDgvMenu.Left = MousePosition.X
        T_frmDgvMenu.Top = MousePosition.Y
        T_frmDgvMenu.ShowDialog()
        T_frmDgvMenu.Dispose()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnlookdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookdj.Click

        Dim dj_bh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        ' The document number comes from the current row's 单据编号 cell and is opened as a
        ' YwDj_Type.Lsd document, whichever query the row came from.
        dj_bh = DGV.CurrentRow.Cells("单据编号").Value.ToString


        Look_YWDJ(YwDj_Type.Lsd, dj_bh, False, False)

    End Sub


End Class
