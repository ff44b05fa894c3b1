' Lists members from 会员信息 filtered by card-creation date, member category and, optionally, no mall
' login or no purchase within a chosen number of days. find_hy builds the WHERE text, runs it
' through CNmain.RunSql and hands the reader to CLass_Dgv. CLass_Dgv fills Dt, appends a sum row
' over Sumcol_hjcols and binds the result to DGV. The other buttons take the 会员卡号 of the current
' or selected rows and open messaging, chat, sales, order or member-detail windows, or print the
' grid.
Option Compare Text

Imports WindowsApplication1.MyProg

Public Class frmset_hyxcx_hylogin_qk
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New System.Text.StringBuilder
    Private Dt As New DataTable()

#Region "求和--参数，相关子程序 =================================================================================================================================="
    ''' <summary>
    ''' Column name given to CLass_Dgv as the sum row's text column; it must exist in the select
    ''' list built in find_hy.
    ''' </summary>
    Private Sumcol_Text = "姓名"
    ''' <summary>
    ''' Columns totalled in the sum row; each must match a column or alias in the select list,
    ''' including the computed 实际余额.
    ''' </summary>
    Private Sumcol_hjcols() As String = {"卡内余额", "零售未付欠款", "实际余额", "积分点数", "消费累计金额"}
#End Region

    ''' <summary>
    ''' 多选框选中的资料
    ''' </summary>
    ''' <remarks></remarks>
    Public Select_HY_2() As String
    ''' <summary>
    ''' Sets the default report date range and fills the category list before any search runs.
    ''' </summary>
    Private Sub frmset_hyxcx_pj_list_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_hylb(Me.cmbhylb)
    End Sub

    ''' <summary>
    ''' Sorting is delegated to CLass_Dgv, which holds the bound table.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Me.CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    '-----------------------------------------------------------------------------
    Private Sub find_hy()
        Dim Strsql As String = ""

        Dim SQLcmd_reader As System.Data.OleDb.OleDbDataReader = Nothing


        ' Every filter is appended with a leading " and"; the first one is turned into " where"
        ' further down.
        If chkcreat.Checked Then Strsql = Strsql & " and [建卡日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"

        ' A blank entry, "所有" or "所有会员" means no category filter; single quotes are doubled so the
        ' text stays inside the literal, and the % wildcards allow a partial match.
        If Me.cmbhylb.Text <> "" And Me.cmbhylb.Text <> "所有" And Me.cmbhylb.Text <> "所有会员" Then Strsql = Strsql & " and [会员类别] like '%" & Replace(Me.cmbhylb.Text, "'", "''") & "%'"

        If opthy_enter.Checked Then
            Dim strwher_enter As String = ""
            ' Excludes members whose card number appears as 工号 in mall-login log entries since the
            ' cutoff; with nudenterdays = 7 on day D, the cutoff is D−7 at 00:00:01.
            strwher_enter = "select 工号 as 会员卡号 from 系统日志 where  内容 like '微商城--登录:%'"
            strwher_enter = strwher_enter & " and 日期 >= '" & Now.AddDays(Me.nudenterdays.Value * (-1)).ToString(OC_format_Date) & " 00:00:01'"
            Strsql = Strsql & " and 会员卡号 not in (" & strwher_enter & ")"
        End If
        If opthy_sale.Checked Then
            Dim strwher_sale1 As String = ""
            '未消费的线上订单客户，哪怕该客户刚建卡
            strwher_sale1 = "select   会员卡号 from 微商城_订单总表 where  进度 not in ('待支付','已取消','已退货')"
            ' Same cutoff rule as the login filter, driven by nudsaledays.
            strwher_sale1 = strwher_sale1 & " and 下单时间 >= '" & Now.AddDays(Me.nudsaledays.Value * (-1)).ToString(OC_format_Date) & " 00:00:01'"

            Dim strwher_sale2 As String = ""
            '所有其他有过消费的客户，将不再统计
            strwher_sale2 = "select   会员卡号 from 零售总表 where  退货='销售' and 结算方式='会员卡' and 会员卡号 <>''"
            strwher_sale2 = strwher_sale2 & " and 日期 >= '" & Now.AddDays(Me.nudsaledays.Value * (-1)).ToString(OC_format_Date) & " 00:00:01'"

            ' A member must appear in neither subquery, so one recent mall order or one recent
            ' member-card sale is enough to drop them.
            Strsql = Strsql & " and 会员卡号 not in (" & strwher_sale1 & ")"
            Strsql = Strsql & " and 会员卡号 not in (" & strwher_sale2 & ")"
        End If


        ' Replaces only the first "and" (start 1, count 1), which is always the leading connector;
        ' with no filter chosen, Strsql stays empty and every member is returned.
        Strsql = Replace(Strsql, "and", "where", 1, 1, CompareMethod.Text)

        ' 实际余额 is computed per row; for example, 卡内余额 500 and 零售未付欠款 120 give 380.
        Strsql = "select 会员卡号,姓名,手机,会员类别,积分点数,卡内余额,门店名称 as 所属门店,零售未付欠款,卡内余额-零售未付欠款 as 实际余额,建卡日期,最后变更日期,最新消费日期,消费累计金额,最高消费金额, 推荐人 from 会员信息 " & Strsql


        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' Lets the wait prompt paint before the blocking query starts.
            System.Windows.Forms.Application.DoEvents()


            CNmain.RunSql(Strsql.ToString, SQLcmd_reader)


            ' A fresh table is created for each search and assigned before the reader is attached.
            Dt = New DataTable()
            CLass_Dgv.T_Dt = Dt

            CLass_Dgv.T_SQLreader = SQLcmd_reader


            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Get_Tab_Dgv_Name

            ' Order matters: the table is filled first, the sum row is added next, and only then
            ' is the table bound, so the totals appear in the grid.
            CLass_Dgv.OC_SQLreader_fill_DT() '填充DT

            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            CLass_Dgv.OC_Dt_To_Dgv() '将DT绑定到Dgv

            ' Shows points as whole numbers; the column is guaranteed by the select list.
            Me.DGV.Columns("积分点数").DefaultCellStyle.Format = "0"

            If Me.DGV.Rows.Count > 0 Then
                Me.DGV.Focus()

            End If

        Catch ex As Exception

            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Finally
            ' The check is needed because RunSql may fail before assigning the reader; either way,
            ' the reader is closed and the prompt removed.
            If IsNothing(SQLcmd_reader) = False Then
                SQLcmd_reader.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' The same form.grid name is rebuilt for the print window.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & Me.DGV.Name
    End Function

    Private Sub Btnhd_Find_Click(sender As Object, e As System.EventArgs) Handles Btnhd_Find.Click
        find_hy()

    End Sub

    Private Sub btnclose_Click(sender As Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As System.EventArgs) Handles BtnPrn.Click
        Dim frmprndgvPrn As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "会员情况表", "")
        If frmprndgvPrn Is Nothing Then Exit Sub
        If frmprndgvPrn.IsDisposed = True Then Exit Sub
        frmprndgvPrn.ShowDialog()
        frmprndgvPrn.Dispose()
    End Sub

    ''' <summary>
    ''' Walks the rows from bottom to top, growing the array by one for each selected row; with rows
    ''' 1 and 3 selected it returns {card of row 3, card of row 1}. With nothing selected it falls
    ''' back to the current row, and with no current row it returns Nothing.
    ''' </summary>
    Private Function get_select_hykh() As String()
        Dim SelectHyNo As Boolean = False
        Dim Val As String() = Nothing
        Dim i As Integer = -1
        For row_i As Integer = Me.DGV.Rows.Count - 1 To 0 Step -1
            If Me.DGV.Rows(row_i).Selected Then
                i = i + 1
                ReDim Preserve Val(i)
                Val(i) = Me.DGV.Rows(row_i).Cells("会员卡号").Value.ToString
                SelectHyNo = True
            End If
        Next

        If SelectHyNo = False Then
            If Me.DGV.CurrentRow IsNot Nothing Then
                i = i + 1
                ReDim Preserve Val(i)
                Val(i) = Me.DGV.CurrentRow.Cells("会员卡号").Value.ToString
            End If
        End If

        Return Val
    End Function

    Private Sub get_simp_hykh(ByRef hykh As String)
        ' Cleared first so callers can treat "" as the signal to stop.
        hykh = ""
        If IsNothing(Me.DGV.CurrentRow) = True Then
            MessageBox.Show("请先点击表格,选择订单!")
            Exit Sub
        End If
        hykh = OC_DbFiledVal_Ret_StrVal(Me.DGV.CurrentRow.Cells("会员卡号").Value.ToString)
    End Sub

    Private Sub btnsendmsg_Click(sender As Object, e As EventArgs) Handles btnsendmsg.Click
        ' The array may be Nothing when the grid has no current row.
        Dim Frm As New frmset_hyxcx_msgcent_send(get_select_hykh) '字符串数组
        If Frm Is Nothing Then Exit Sub
        If Frm.IsDisposed = True Then Exit Sub
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub btntalk_Click(sender As Object, e As EventArgs) Handles btntalk.Click
        Dim cur_hykh As String = ""

        get_simp_hykh(cur_hykh)

        If cur_hykh = "" Then
            Exit Sub
        End If
        HY_wxxcx.mdl_wxxcx_hy_para.window_talk_open(cur_hykh)
    End Sub

    Private Sub btnlooklsd_Click(sender As Object, e As EventArgs) Handles btnlooklsd.Click
        Dim curr_hykh As String = ""
        get_simp_hykh(curr_hykh)

        If curr_hykh = "" Then
            Exit Sub
        End If

        Dim Frm As New frmqt_find
        If Frm Is Nothing Then Exit Sub
        If Frm.IsDisposed Then Exit Sub
        ' The window is shown before its controls are set and its search is run.
        Frm.Show()

        ' A very wide date range so the member's whole sales history is found.
        Frm.DTPrq1.Value = "1901-1-1 0:0:1"
        Frm.DTPrq2.Value = "2100-1-1 0:0:1"
        Frm.txthykh.Text = curr_hykh

        Frm.Find_sp("sql", "")
    End Sub

    Private Sub btnlook_order_Click(sender As System.Object, e As System.EventArgs) Handles btnlook_order.Click
        Dim cur_hykh As String = ""

        get_simp_hykh(cur_hykh)

        If cur_hykh = "" Then
            Exit Sub
        End If

        Dim Frm As New frmset_hyxcx_order_list
        If Frm Is Nothing Then Exit Sub
        If Frm.IsDisposed Then Exit Sub
        Frm.Show()
        Frm.TopLevel = True

        If cur_hykh <> "" Then
            Frm.Find_allorder_from_hykh(cur_hykh)
        End If

    End Sub

    Private Sub Btnlookhy_Click(sender As Object, e As EventArgs) Handles Btnlookhy.Click
        Dim cur_hykh As String = ""
        get_simp_hykh(cur_hykh)


        If cur_hykh = "" Then
            Exit Sub
        End If
        Dim Class_Hy As New Class_hy
        Class_Hy.OPEN_window_HY_LOOK(cur_hykh)
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp

        ' A right click passes the screen cursor position to the shared context-menu routine.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, _
                                Windows.Forms.Control.MousePosition, YwDj_Type.Lsd)
        End If
    End Sub

End Class
