' Shows a report of income and expense entries by category over a date range. Find_sp builds one
' query on 其它收入 and one on 费用支出, applying the same filters to each. It joins the selected queries
' and passes the reader to CLass_Dgv, which fills Dt, adds a sum row and binds DGV. Unit names are
' then written into the grid row by row. Option Compare Text makes string tests such as danw_lx =
' "客户" and the "所有门店" checks case-insensitive.
Option Compare Text

Imports System.Data.OleDb

Public Class frmreport_szlbmx

    ''' <summary>
    ''' Shared by Find_sp and the column-header handler, so sorting always works on the result of
    ''' the most recent query.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable

    Public Sub New()

        InitializeComponent()
        SetIcon(Me)
        ' When the permission check fails, the form closes itself inside the constructor, before
        ' the caller can show it.
        If OC_Check_Ygqx("报表_收支类别统计\明细", True, "") = False Then
            Close()
            Exit Sub
        End If

    End Sub

    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Fill_JSFS(cmbjsfs, "", True)

        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Fill_StoreName(cmbStoreName, True, True, True)

        Uc_kh1.Fill_Val(False, BtnFind)
        Uc_Gys1.Fill_Val(False, BtnFind)

    End Sub


    '打印
    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        ' The caption passed to the print form puts the start and end dates on two lines,
        ' separated by CR LF.
        Dim x As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "收支类别明细", "起始时间:" & DTPrq1.Text & Chr(13) & Chr(10) & "终止时间:" & DTPrq2.Text)
        ' Skips the dialog if the print form was already disposed while it was being built.
        If x Is Nothing OrElse x.IsDisposed = True Then Exit Sub
        x.ShowDialog()
        x.Dispose()

    End Sub

    Private Sub BtnFind_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Find_sp()

    End Sub

    Public Sub Find_sp()
        '查询

        If OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("qtsr") = False Then Exit Sub

        ' At least one business type must be ticked, because the union step below needs at least
        ' one query to run.
        If chkdisp_fy.Checked = False And chkdisp_sr.Checked = False Then
            MessageBox.Show("请选择一种业务类型！")
            Exit Sub
        End If

        DGV.DataSource = Nothing

        ' The sum row carries its label in the 业务 column and totals only the 金额 column.
        Dim sumcol_Text As String
        Dim SumCol_hjcols() As String
        sumcol_Text = "业务"
        ReDim SumCol_hjcols(0)
        SumCol_hjcols(0) = "金额"

        Dim SQLreader As OleDbDataReader = Nothing
        Dim Sql, sql_源数据, sql_union_源数据, sql2 As String
        Dim i As Integer

        sql2 = ""

        '====================
        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            '***********************************************

            sql = "select '" & YwDj_Type.Qtsr & "' as 业务,单位类型,单位类型_单位编号 as 单位编号 ,'' as 单位名称 ,日期,单据编号,收入类别 as 类别,金额,摘要,制单人,经手人  "
            sql = sql & " from  其它收入  "
            ' BETWEEN includes both ends, so entries dated exactly on either picker value are
            ' returned.
            sql = sql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' An empty selection or the "all" entry adds no filter. Single quotes are doubled so
            ' that the text stays inside the SQL literal.
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then
                sql = sql & " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                sql = sql & " and  门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            ' OptAll applies no unit-type filter. The supplier and customer options add a
            ' unit-code filter only when a unit has been picked in the matching control.
            If OptAll.Checked = False Then
                If Optdwtype_gs.Checked = True Then
                    sql = sql & " and 单位类型='公司'"
                End If
                If Optdwtype_gys.Checked = True Then
                    sql = sql & " and 单位类型='供应商'"
                    If Uc_Gys1.GetBh <> "" Then
                        sql = sql & " and 单位类型_单位编号='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
                    End If
                End If

                If Optdwtype_kh.Checked = True Then
                    sql = sql & " and 单位类型='客户'"
                    If Uc_kh1.GetBh <> "" Then
                        sql = sql & " and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                    End If
                End If
            End If

            '================================================================
            sql_源数据 = "select '" & YwDj_Type.Fyzc & "' as 业务,单位类型,单位类型_单位编号 as 单位编号,'' as 单位名称 ,日期,单据编号,费用类别 as 类别,金额*-1 as 金额,摘要,制单人,经手人  "
            sql_源数据 = sql_源数据 & " from  费用支出  "
            sql_源数据 = sql_源数据 & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' The expense query gets the same filters as the income query, so that both halves
            ' cover the same scope.
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then
                sql_源数据 = sql_源数据 & " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                sql_源数据 = sql_源数据 & " and  门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If OptAll.Checked = False Then
                If Optdwtype_gs.Checked = True Then
                    sql_源数据 = sql_源数据 & " and 单位类型='公司'"
                End If

                If Optdwtype_gys.Checked = True Then
                    sql_源数据 = sql_源数据 & " and 单位类型='供应商'"
                    If Uc_Gys1.GetBh <> "" Then
                        sql_源数据 = sql_源数据 & " and 单位类型_单位编号='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
                    End If
                End If

                If Optdwtype_kh.Checked = True Then
                    sql_源数据 = sql_源数据 & " and 单位类型='客户'"
                    If Uc_kh1.GetBh <> "" Then
                        sql_源数据 = sql_源数据 & " and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                    End If
                End If
            End If

            '=====================================================================================


            sql_union_源数据 = ""
            '显示收入+费用[*]
            If chkdisp_sr.Checked = True And chkdisp_fy.Checked = True Then
                ' UNION ALL keeps identical rows from both tables. The column names come from the
                ' first select.
                sql_union_源数据 = "(" & sql & ") union all (" & sql_源数据 & ")"
            Else
                If chkdisp_sr.Checked = True Then
                    sql_union_源数据 = sql
                End If
                If chkdisp_fy.Checked = True Then
                    sql_union_源数据 = sql_源数据
                End If
            End If

            ' The ORDER BY is appended last, so it sorts the whole combined result by date, not
            ' just one half.
            sql_union_源数据 = sql_union_源数据 & " order by 日期"

            If IsNothing(SQLreader) = False Then SQLreader.Close()
            CNmain.RunSql(sql_union_源数据, SQLreader)

            ' A new table for each query keeps rows from an earlier search out of the new result.
            Dt = New DataTable
            '-------------------------------------------------

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = SumCol_hjcols

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' The steps must run in this order: fill the table from the reader, append the sum
            ' row, then bind the table to the grid.
            CLass_Dgv.OC_SQLreader_fill_DT()

            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            '-------------------------------------------------

            CLass_Dgv.OC_Dt_To_Dgv()

            ' Both lookup objects are created once and reused for every row in the loop below.
            Dim danweigys As Class_GYS
            Dim danweikh As Class_Kh
            danweikh = New Class_Kh
            danweigys = New Class_GYS


            ' Stops before the final grid row. 公司 rows keep the empty 单位名称 that the query
            ' selected.
            For i = 0 To DGV.Rows.Count - 2
                Dim s, danw_bh, danw_lx As String
                s = ""
                danw_bh = ""
                ' A DBNull unit code becomes an empty string here.
                danw_bh = DGV.Rows(i).Cells("单位编号").Value.ToString

                ' The unit type decides which lookup resolves the code into a name.
                danw_lx = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("单位类型").Value)
                If danw_lx = "客户" Then
                    DGV.Rows(i).Cells("单位名称").Value = danweikh.Get_kh_Mc(danw_bh)
                ElseIf danw_lx = "供应商" Then
                    DGV.Rows(i).Cells("单位名称").Value = danweigys.Get_Gys_Mc(danw_bh)
                End If

            Next

            Check_Qx()
            '================================================================

        Catch ex As Exception
            ' Closes the prompt before the error box appears. The Finally block closes it again.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed on every path, whether the query succeeded or failed.
            If IsNothing(SQLreader) = False Then SQLreader.Close()

            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try


    End Sub

    Private Sub Check_Qx()
    End Sub
    '显示表格设置窗体
    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click

        ' The grid settings menu opens at the mouse pointer's position.
        Dim F As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        F.Left = MousePosition.X
        F.Top = MousePosition.Y
        F.ShowDialog()
        F.Dispose()
        Check_Qx()

    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()

    End Sub
    '查看单据
    Private Sub Look_dj()
        Dim myBillid As String = ""
        Dim myBilltype As String = ""

        ' Refuses when no row is selected or when the selection is the final grid row.
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Return
        ElseIf DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选择一行！")
            Return
        End If

        myBillid = DGV.CurrentRow.Cells("单据编号").Value.ToString
        ' The 业务 column holds the YwDj_Type value that the query chose for each side. It is passed
        ' as the document type, together with 单据编号.
        myBilltype = DGV.CurrentRow.Cells("业务").Value.ToString
        Look_YWDJ(myBilltype, myBillid, False, False)

    End Sub

    Private Sub btnlook_Click(sender As System.Object, e As System.EventArgs) Handles btnlookdj.Click
        '查看单据
        Look_dj()

    End Sub


    Private Sub DGV_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Look_dj()

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is handled by CLass_Dgv, which holds the loaded table.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Optdwtype_kh_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptAll.CheckedChanged, Optdwtype_gys.CheckedChanged, Optdwtype_kh.CheckedChanged, Optdwtype_gs.CheckedChanged
        ' Moves the supplier panel onto the customer panel's position, so the two share one spot
        ' and at most one is shown.
        Pangys.Location = Pankh.Location

        ' The company option and the all option need no unit picker, so both panels are hidden.
        If Optdwtype_gs.Checked = True Or OptAll.Checked = True Then
            Pankh.Visible = False
            Pangys.Visible = False
        End If

        If Optdwtype_gys.Checked = True Then
            Pangys.Visible = True
            Pankh.Visible = False
        End If

        If Optdwtype_kh.Checked = True Then
            Pankh.Visible = True
            Pangys.Visible = False
        End If

    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right mouse button opens the grid context handling.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If

    End Sub
End Class
