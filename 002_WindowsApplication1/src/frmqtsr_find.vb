' Searches the 其它收入 table within a date range and shows the result in DGV in one of three modes:
' one row per document, one row per stored line, or amounts totalled by 收入类别. Find_sp picks the
' query method from the checked mode option. Each of the three methods builds the same WHERE
' filter from the form's controls, runs it, and hands the reader, a fresh DataTable and the grid
' to the shared CLass_Dgv, which fills the table, adds a sum row and binds it. Row actions read
' 单据编号 and 日期 from the current grid row. Option Compare Text makes the file's string comparisons,
' such as the "所有门店" test, case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyDJ

Public Class frmqtsr_find
    ''' <summary>
    ''' Shared by all three queries and by the column-header click handler, so sorting acts on
    ''' whatever the last query loaded.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    ''' <summary>
    ''' Ret_djbh fills this with exactly one element, which is an empty string when no usable row is
    ''' selected.
    ''' </summary>
    Public Select_djbh() As String
    ''' <summary>
    ''' Set only after Ret_djbh has confirmed that the row's 日期 cell is a date, and read by
    ''' BtnDel_Click for the closing-date check.
    ''' </summary>
    Dim Select_rq() As Date
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If Mdl_相关函数_员工.OC_Check_Ygqx("其它收入_查看", True, "") = False Then
            Me.Close()
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' Only fills the filter controls and default dates; no query runs until Find is pressed or the
    ''' display mode changes while the form is visible.
    ''' </summary>
    Private Sub me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbLb.fill_data("收入", False)

        DTPrq1.Value = Mdl_公共子程序.Get_ReportFind_Start_Date()
        DTPrq2.Value = Mdl_公共子程序.Get_ReportFind_End_Date()

        Fill_JSFS(cmbjsfs, "", True)
        Fill_Yggh(cmbjsr)
        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_Ywdjbz(cmbdjbz)

        Uc_kh1.Fill_Val(False, Nothing)
        Uc_Gys1.Fill_Val(False, Nothing)

    End Sub
    ''' <summary>
    ''' Doubles single quotes so that typed text stays inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil. The % and _ characters are left as they are, so they still act as wildcards
    ''' in the LIKE filters.
    ''' </summary>
    Private Function Sql_Esc(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The title is followed by a two-line subtitle holding the start and end date texts. The
        ' key Me.Name & "." & DGV.Name is the same one used as T_table_Name.
        Dim Frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "其它收入", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        ' Skips a dialog that is already disposed, the same guard that suits forms like this one,
        ' whose constructor can close itself.
        If Frm Is Nothing OrElse Frm.IsDisposed = True Then Exit Sub
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub Optdispmode_dj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_dj.CheckedChanged
        ' Stops a query from running before the form is shown, for example when designer code sets
        ' the default option.
        If Me.Visible = False Then Exit Sub
        ' Switching options raises CheckedChanged on both the old and the new button; ignoring the
        ' unchecked one keeps the query from running twice.
        If Optdispmode_dj.Checked = False Then Exit Sub
        Find_sp()
    End Sub

    Private Sub Optdispmode_mx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = False Then Exit Sub
        If Optdispmode_mx.Checked = False Then Exit Sub
        Find_sp()
    End Sub
    Private Sub Optdispmode_tj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = False Then Exit Sub
        If Optdispmode_tj.Checked = False Then Exit Sub
        Find_sp()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()


    End Sub
    Sub Find_sp()
        ' When this gate returns False, no mode query runs and the grid is left unchanged.
        If OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("qtsr") = False Then Exit Sub
        ' The three tests are independent. If more than one option were checked, each query would
        ' run in turn and the last one would overwrite the grid.
        If Optdispmode_dj.Checked = True Then Find_sp_hz()
        If Optdispmode_mx.Checked = True Then Find_sp_mx()
        If Optdispmode_tj.Checked = True Then Find_sp_tj()
    End Sub
    Sub Find_sp_hz()
        Dim Sumcol_Text As String = "结算方式"
        ' These names go to CLass_Dgv for the sum row and must match column names in the SELECT
        ' list below.
        Dim Sumcol_hjcols() As String = {"合计金额", "已收款", "去零", "应收款"}

        Dim TmpStr As String = ""
        Dim TmpReader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This check sits inside Try so that the Finally block still resets the cursor and
            ' closes the prompt after the early Exit Sub.
            If chkjs_end.Checked = False And chkjs_nojq.Checked = False Then
                MessageBox.Show("结清状态至少选择一种！")
                Exit Sub
            End If
            ' Only document-level columns are selected, and DISTINCT merges rows that repeat
            ' identical values into one row per document.
            SqlStr = "select distinct 日期,单据编号, 单位类型,单位类型_单位编号 as 单位编号, 结算方式,合计金额,已收款,去零,应收款,发票单号,经手人,制单人,门店名称,机器编号,单据备注 from 其它收入"
            ' Both bounds are formatted with OC_format_DateTime, and BETWEEN includes both ends.
            SqlStr = SqlStr & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            ' An empty value or "所有结算方式" means no filter on 结算方式.
            If cmbjsfs.Text & "" <> "" And cmbjsfs.Text <> "所有结算方式" Then
                SqlStr = SqlStr & " and [结算方式] = '" & Sql_Esc(cmbjsfs.Text) & "'"
            End If
            If Txtdjbh.Text <> "" Then
                ' The pattern has % on both sides, so this is a substring match: typing 12 finds
                ' any document number that contains 12.
                SqlStr = SqlStr & " and [单据编号] like '%" & Sql_Esc(Txtdjbh.Text) & "%'"
            End If
            If txtfpdh.Text <> "" Then
                SqlStr = SqlStr & " and [发票单号] like '%" & Sql_Esc(txtfpdh.Text) & "%'"
            End If
            ' The handler filter is an exact match, unlike the LIKE filters on document number,
            ' invoice number and remark.
            If cmbjsr.Text <> "" Then
                SqlStr = SqlStr & " and 经手人 ='" & Sql_Esc(cmbjsr.Text) & "'"
            End If
           

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and 门店名称 ='" & Sql_Esc(cmbStoreName.Text) & "'"
            End If

            If cmbdjbz.Text <> "" Then
                SqlStr = SqlStr + " and 单据备注 like  '%" & Sql_Esc(cmbdjbz.Text) & "%'"
            End If

            ' 公司 adds only the type. 客户 and 供应商 also filter on the picker's code when one is
            ' chosen, and the 所有 option adds nothing.
            If Optdwtype_gs.Checked = True Then SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gs & "'"
            If Optdwtype_kh.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Kh & "'"
                If Uc_kh1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Sql_Esc(Uc_kh1.GetBh()) & "'"
            End If
            If Optdwtype_gys.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gys & "'"
                If Uc_Gys1.GetBh <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Sql_Esc(Uc_Gys1.GetBh) & "'"
            End If
            ' Settlement filter: with both boxes checked there is no condition, with only 结清
            ' checked it adds 应收款=0, and with only 未结清 checked it adds 应收款<>0. The earlier check
            ' rejects the case where neither is checked.
            If chkjs_end.Checked = True And chkjs_nojq.Checked = True Then
            Else

                If chkjs_end.Checked = True Then
                    SqlStr = SqlStr + " and 应收款=0"
                End If
                If chkjs_nojq.Checked = True Then
                    SqlStr = SqlStr + " and 应收款<>0"
                End If
            End If
            If CmbLb.Text <> "" Then
                ' The IN list comes from OC_Get_lb_Son for the chosen category and is inserted
                ' without Sql_Esc.
                SqlStr = SqlStr + " and [收入类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "收入") & ")"
            End If
            SqlStr = SqlStr & " order by 日期 "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' TmpReader is filled by RunSql and must stay open until OC_SQLreader_fill_DT has read
            ' it; the Finally block closes it.
            CNmain.RunSql(SqlStr.ToString, TmpReader)
            ' A new table is used for each search, so columns from a previous display mode do not
            ' mix with the new result.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = TmpReader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' The order matters: fill from the reader, add the sum row, then bind. Binding first
            ' would leave the total row off the grid.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("查找其它收入出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed on success, on error and after the early exit; it is Nothing if
            ' RunSql was never reached.
            If IsNothing(TmpReader) = False Then TmpReader.Close()

            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Detail mode has one row per stored line, with no DISTINCT, and totals only 金额.
    ''' </summary>
    Sub Find_sp_mx()
        Dim Sumcol_Text As String = "收入类别"
        Dim Sumcol_hjcols() As String = {"金额"}

        Dim TmpStr As String = ""
        Dim TmpReader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            If chkjs_end.Checked = False And chkjs_nojq.Checked = False Then
                MessageBox.Show("结清状态至少选择一种！")
                Exit Sub
            End If
            ' The filters below still use 应收款, 结算方式 and the other document columns from the same
            ' table, so the WHERE part must stay identical across all three modes.
            SqlStr = "select   日期,单据编号, 单位类型,单位类型_单位编号 as 单位编号 ,收入类别,摘要,金额 from 其它收入"
            SqlStr = SqlStr & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If cmbjsfs.Text & "" <> "" And cmbjsfs.Text <> "所有结算方式" Then
                SqlStr = SqlStr & " and [结算方式] = '" & Sql_Esc(cmbjsfs.Text) & "'"
            End If
            If Txtdjbh.Text <> "" Then
                SqlStr = SqlStr & " and [单据编号] like '%" & Sql_Esc(Txtdjbh.Text) & "%'"
            End If
            If txtfpdh.Text <> "" Then
                SqlStr = SqlStr & " and [发票单号] like '%" & Sql_Esc(txtfpdh.Text) & "%'"
            End If

            If cmbjsr.Text <> "" Then
                SqlStr = SqlStr & " and 经手人 ='" & Sql_Esc(cmbjsr.Text) & "'"
            End If
           

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and 门店名称 ='" & Sql_Esc(cmbStoreName.Text) & "'"
            End If

            If cmbdjbz.Text <> "" Then
                SqlStr = SqlStr + " and 单据备注 like  '%" & Sql_Esc(cmbdjbz.Text) & "%'"
            End If

            If Optdwtype_gs.Checked = True Then SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gs & "'"
            If Optdwtype_kh.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Kh & "'"
                If Uc_kh1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Sql_Esc(Uc_kh1.GetBh()) & "'"
            End If
            If Optdwtype_gys.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gys & "'"
                If Uc_Gys1.GetBh <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Sql_Esc(Uc_Gys1.GetBh) & "'"
            End If
            If chkjs_end.Checked = True And chkjs_nojq.Checked = True Then
            Else

                If chkjs_end.Checked = True Then
                    SqlStr = SqlStr + " and 应收款=0"
                End If
                If chkjs_nojq.Checked = True Then
                    SqlStr = SqlStr + " and 应收款<>0"
                End If
            End If
            If CmbLb.Text <> "" Then
                SqlStr = SqlStr + " and [收入类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "收入") & ")"
            End If
            SqlStr = SqlStr & " order by 日期 "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, TmpReader)
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = TmpReader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找其它收入出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(TmpReader) = False Then TmpReader.Close()

            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Summary mode returns only 收入类别 and the summed 金额. With no 单据编号 or 日期 columns, row actions
    ''' are blocked here by Check_Btn_Allow.
    ''' </summary>
    Sub Find_sp_tj()
        Dim Sumcol_Text As String = "收入类别"
        Dim Sumcol_hjcols() As String = {"金额"}

        Dim TmpStr As String = ""
        Dim TmpReader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            If chkjs_end.Checked = False And chkjs_nojq.Checked = False Then
                MessageBox.Show("结清状态至少选择一种！")
                Exit Sub
            End If
            SqlStr = "select   收入类别, sum(金额) as 金额 from 其它收入"
            SqlStr = SqlStr & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If cmbjsfs.Text & "" <> "" And cmbjsfs.Text <> "所有结算方式" Then
                SqlStr = SqlStr & " and [结算方式] = '" & Sql_Esc(cmbjsfs.Text) & "'"
            End If
            If Txtdjbh.Text <> "" Then
                SqlStr = SqlStr & " and [单据编号] like '%" & Sql_Esc(Txtdjbh.Text) & "%'"
            End If
            If txtfpdh.Text <> "" Then
                SqlStr = SqlStr & " and [发票单号] like '%" & Sql_Esc(txtfpdh.Text) & "%'"
            End If

            If cmbjsr.Text <> "" Then
                SqlStr = SqlStr & " and 经手人 ='" & Sql_Esc(cmbjsr.Text) & "'"
            End If
           

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and 门店名称 ='" & Sql_Esc(cmbStoreName.Text) & "'"
            End If

            If cmbdjbz.Text <> "" Then
                SqlStr = SqlStr + " and 单据备注 like  '%" & Sql_Esc(cmbdjbz.Text) & "%'"
            End If

            If Optdwtype_gs.Checked = True Then SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gs & "'"
            If Optdwtype_kh.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Kh & "'"
                If Uc_kh1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Sql_Esc(Uc_kh1.GetBh()) & "'"
            End If
            If Optdwtype_gys.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gys & "'"
                If Uc_Gys1.GetBh <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Sql_Esc(Uc_Gys1.GetBh) & "'"
            End If
            If chkjs_end.Checked = True And chkjs_nojq.Checked = True Then
            Else
                If chkjs_end.Checked = True Then
                    SqlStr = SqlStr + " and 应收款=0"
                End If
                If chkjs_nojq.Checked = True Then
                    SqlStr = SqlStr + " and 应收款<>0"
                End If
            End If
            If CmbLb.Text <> "" Then
                SqlStr = SqlStr + " and [收入类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "收入") & ")"
            End If
            ' Grouping is applied after all filters. There is no ORDER BY, so row order depends on
            ' the database.
            SqlStr = SqlStr & " group by 收入类别"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, TmpReader)
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = TmpReader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找其它收入出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(TmpReader) = False Then TmpReader.Close()

            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is delegated to CLass_Dgv using the clicked column index.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The settings menu opens at the current mouse screen position.
        Dim i As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        i.Left = System.Windows.Forms.Control.MousePosition.X
        i.Top = System.Windows.Forms.Control.MousePosition.Y
        i.ShowDialog()
        i.Dispose()
    End Sub
    ''' <summary>
    ''' Returns False in summary mode, whose rows lack the document columns that the look and delete
    ''' actions read.
    ''' </summary>
    Private Function Check_Btn_Allow() As Boolean
        If Optdispmode_tj.Checked = True Then
            MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Runs for both the button and a double-click on the grid, then opens the selected document as
    ''' type Qtsr through Chg_YWDJ.
    ''' </summary>
    Private Sub btnlook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnlook.Click, DGV.DoubleClick
        Dim Djbh As String
        If Check_Btn_Allow() = False Then Exit Sub
        If Check_Btn_Allow() = False Then Exit Sub
        Djbh = ""
        If IsNothing(DGV.CurrentRow) = True Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        Djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString()
        Chg_YWDJ(YwDj_Type.Qtsr, Djbh)
    End Sub
    ''' <summary>
    ''' Resets Select_djbh to one empty element first, so a failed check never leaves a previous
    ''' selection behind.
    ''' </summary>
    Private Function Ret_djbh() As Boolean
        ReDim Select_djbh(0)
        Select_djbh(0) = ""
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        ' A row whose 日期 cell is not a date is refused without any message.
        If IsDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value) = False Then
            Return False
        End If

        ReDim Select_djbh(0)
        Select_djbh(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString()

        ReDim Select_rq(0)
        ' The Object-to-Date conversion is reached only after IsDate has passed above.
        Select_rq(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value

        ' A row whose document number is empty is rejected with a message.
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The steps run in this order: delete permission, mode check, row selection, closing-date
    ''' check on the row's date, user confirmation, then QTSLD_DEL. The search runs again only when
    ''' the delete reports success.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If Mdl_相关函数_员工.OC_Check_Ygqx("其它收入_删除", True, "") = False Then Exit Sub
        If Check_Btn_Allow() = False Then Exit Sub
        If Ret_djbh() = False Then Exit Sub

        If Check_JZ_Date(Select_rq(0)) = False Then Exit Sub
        If MessageBox.Show("您确认要删除单据:" & Select_djbh(0) & " 吗?" & vbCrLf & "注:相关的金额会被撤消！", "删除", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        If QTSLD_DEL(Select_djbh(0)) = True Then
            Find_sp()
        End If
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only a right-click passes the screen position and document type on to the shared
            ' context-menu handler.
            proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, YwDj_Type.Qtsr)
        End If
    End Sub

    ''' <summary>
    ''' Opens the category tree read-only. The chosen node text goes into CmbLb, which the next
    ''' query expands through OC_Get_lb_Son.
    ''' </summary>
    Private Sub BtnSelectLb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectLb.Click
        Dim Frm As New frmlb

        If Frm Is Nothing OrElse Frm.IsDisposed = True Then Exit Sub
        Frm.Set_Item_Type = "收入"
        Frm.Allow_Edit = False
        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            CmbLb.Text = Frm.Get_SelectNode_Text
        End If
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' Each query reads GetBh only from the picker that matches the checked unit type, so a value
    ''' left in a hidden picker is ignored.
    ''' </summary>
    Private Sub Optdwtype_kh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       Optdwtype_gys.CheckedChanged, Optdwtype_kh.CheckedChanged, Optdwtype_gs.CheckedChanged, Optdwtype_all.CheckedChanged
        If Optdwtype_gs.Checked = True Or Optdwtype_all.Checked = True Then
            Uc_kh1.Visible = False
            Uc_Gys1.Visible = False
        End If
        If Optdwtype_gys.Checked = True Then
            Uc_Gys1.Visible = True
            Uc_kh1.Visible = False
        End If

        If Optdwtype_kh.Checked = True Then
            Uc_kh1.Visible = True
            Uc_Gys1.Visible = False
        End If
    End Sub

End Class
