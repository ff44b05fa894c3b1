' Lists mini-program mall orders from 微商城_订单总表 in a grid, filtered by progress state and optional
' search fields, and keeps per-state order counts on the progress buttons. A timer repeatedly
' refreshes those counts at the interval set in nudauto. Find_sp is the entry point for a listing:
' it picks the context-menu actions allowed for the state in curr_jd, then calls one of find_hz,
' find_mx or find_tj by display mode. find_hz builds the SQL from curr_jd and the filter panel and
' hands the reader to the shared grid helper. With Option Compare Text, string comparisons in this
' file, including the Select Case on progress names, ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Math
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.HY_wxxcx.mdl_wxxcx_hy_para
Imports WindowsApplication1.HY_wxxcx.mdl_msgcent


Partial Public Class frmset_hyxcx_order_list
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared grid helper that find_hz configures on each query: it takes the reader, fills Dt,
    ''' adds the number, sum and select columns, then binds the result to DGV.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable
    ''' <summary>
    ''' Progress state that filters and sorts the listing and decides which context-menu actions
    ''' show; when empty, find_hz takes its Case Else branch and lists all states.
    ''' </summary>
    Private curr_jd As String = ""

    Public Sub New()
        InitializeComponent()
        ' The second check runs only when the 系统设置 permission fails; if both fail, the form closes
        ' and the timer setup below is skipped.
        If OC_Check_Ygqx("系统设置", False, "") = False Then
            If OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then
                Close()
                Exit Sub
            End If
        End If
        ' nudauto is in seconds and Timer.Interval in milliseconds, so a value of 30 gives 30000
        ' ms.
        Timer1.Interval = nudauto.Value * 1000
        Timer1.Enabled = chkauto.Checked
    End Sub

    ''' <summary>
    ''' Doubles each single quote so user text stays inside the quoted literal; for example O'Neil
    ''' becomes O''Neil. Every text filter in find_hz passes through it.
    ''' </summary>
    Private Function Sql_Esc(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    '-------------------------------
    Private Sub chkauto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkauto.CheckedChanged
        ' Starts or stops the automatic count refresh as soon as the box is ticked or cleared.
        Timer1.Enabled = chkauto.Checked
    End Sub

    Private Sub nudauto_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudauto.ValueChanged
        Timer1.Interval = nudauto.Value * 1000
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While the form is hidden, ticks do nothing, so no count query runs then.
        If Me.Visible = False Then Exit Sub
        '--------------------------------
        disp_order_num()
    End Sub

    Private Sub frmset_hyxcx_order_list_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stores the chosen interval in the shared setting and writes it out, so the next Load
        ' restores it into nudauto.
        Hy_wxxcx_order_list_auto_update = nudauto.Value
        write_gsxx_simp_para("Hy_wxxcx_order_list_auto_update", Hy_wxxcx_order_list_auto_update.ToString)
    End Sub

    Private Sub frmset_hyxcx_spfollow_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim softid_reason As String = ""
        ' Runs the software-id check before any defaults or lists are loaded; the result text in
        ' softid_reason is not used here.
        Class_ocean.softid_usercheck(Class_ocean.SOFTID, "softid", Class_ocean.const_SOFT_NAME, softid_reason)
        System.Threading.Thread.Sleep(500)
        '----------------------------------------
        DTPrq1.Value = Get_Up15day_DateAndTime000000()
        DTPrq2.Value = Get_CurToday_DateAndTime235959()
        txthykh.Text = ""
        lbmx_djbh_hykh.Text = ""
        '
        Call fill_cmbshe(cmbshe)
        '
        nudauto.Value = Hy_wxxcx_order_list_auto_update
        '
        Call ret_db_val_arr_and_fill_cmb("书单总表", "书单名称", cmbsd_sdmc)
        ' Each combo gets its values from the named table column, so these lists show only values
        ' already stored in the data.
        Call ret_db_val_arr_and_fill_cmb("书单总表", "学校", cmbsd_xx)
        Call ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生年级", cmbsd_xsnj)
        Call ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生班级", cmbsd_xsbj)
        Call ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生姓名", cmbsd_xsxm)
        '
        cmbpsmode.Items.Clear()
        cmbpsmode.Items.Add("配送")
        cmbpsmode.Items.Add("自提")
        cmbpsmode.Items.Add("快递")
        '
        cmblock.Items.Add("全部")
        cmblock.Items.Add("已锁单")
        cmblock.Items.Add("未锁单")
        cmblock.Text = ""
        '
    End Sub

    Private Sub frmset_hyxcx_order_list_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The first count refresh waits for Shown, and the timer only refreshes while the form is
        ' visible.
        disp_order_num()
        dgvpt_myorder_font()
    End Sub

    Private Sub cmbshi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbshi.GotFocus
        ' Refilling the list from the current province can replace the text, so the typed city is
        ' saved first and restored afterwards.
        Dim shii As String = cmbshi.Text
        Call fill_cmbshi(cmbshi, cmbshe.Text)
        cmbshi.Text = shii
    End Sub
    Private Sub cmbqu_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbqu.GotFocus
        ' Same pattern as the city box: the district list depends on both province and city, and
        ' the current text is put back after the refill.
        Dim qu As String = cmbqu.Text
        Call fill_cmbqu(cmbqu, cmbshe.Text, cmbshi.Text)
        cmbqu.Text = qu
    End Sub
    '--------------------------------------
    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print dialog gets the grid and a header with the current order-time range as text.
        Dim fprln As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商城订单", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        ' Skips the dialog when the print form was not created or has already been disposed.
        If fprln Is Nothing OrElse fprln.IsDisposed = True Then GoTo bbbbbb
        fprln.ShowDialog()
        fprln.Dispose()
bbbbbb:
    End Sub

    '查询商品的按钮
    Private Sub btnfk_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfk_find.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' Counts orders per progress value in a single grouped query and writes each total onto its
    ''' button.
    ''' </summary>
    Private Sub disp_order_num()
        Dim SqlStr As String = ""
        Dim SQLReader As OleDbDataReader = Nothing
        Dim myrd As OleDbDataReader
        '
        SqlStr = "select 进度,count(*) as ordernum from 微商城_订单总表 group by 进度"
        CNmain.RunSql(SqlStr, SQLReader)
        '
        Dim i进度_拼团中_count As Integer = 0
        Dim i进度_待支付_count As Integer = 0
        Dim i进度_待发货_count As Integer = 0
        Dim i进度_待收货_count As Integer = 0
        Dim i进度_待提货_count As Integer = 0
        Dim i进度_已收货_count As Integer = 0
        Dim i进度_已取消_已退货_count As Integer = 0
        Dim i进度_已完结_count As Integer = 0
        ' Shared total for the 申请取消 and 申请退货 states.
        Dim i进度_sqqx_sqth_count As Integer = 0
        While SQLReader.Read
            myrd = SQLReader
            ' Each row is one progress value with its count. Paired states add into one bucket, so
            ' 3 已取消 plus 2 已退货 show as 5 on one button. Progress values not listed here are left
            ' out of every button.
            Select Case myrd("进度").ToString()
                Case "拼团中"
                    i进度_拼团中_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "待支付"
                    i进度_待支付_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "待发货"
                    i进度_待发货_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "待收货"
                    i进度_待收货_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "待提货"
                    i进度_待提货_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "已收货"
                    i进度_已收货_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "已取消", "已退货"
                    i进度_已取消_已退货_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "已完结"
                    i进度_已完结_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
                Case "申请取消", "申请退货"
                    i进度_sqqx_sqth_count += OC_DbFiledVal_Ret_IntegetVal(myrd("ordernum"))
            End Select
        End While
        ' The reader is closed before the buttons are updated, because the counts are already held
        ' in local variables.
        SQLReader.Close()
        btnjd_pting.Text = "拼团中" & vbCrLf & "（" & i进度_拼团中_count & "）"
        btnjd_wait_pay.Text = "待支付" & vbCrLf & "（" & i进度_待支付_count & "）"
        btnjd_wait_send.Text = "待发货" & vbCrLf & "（" & i进度_待发货_count & "）"
        btnjd_wait_rec.Text = "待收货" & vbCrLf & "（" & i进度_待收货_count & "）"
        btnjd_wait_th.Text = "待提货" & vbCrLf & "（" & i进度_待提货_count & "）"
        btnjd_already_rec.Text = "已收货" & vbCrLf & "（" & i进度_已收货_count & "）"
        btnjd_already_cancel.Text = "已取消\已退货" & vbCrLf & "（" & i进度_已取消_已退货_count & "）"
        btnjd_sqqx_sqth.Text = "申请取消\申请退货" & vbCrLf & "（" & i进度_sqqx_sqth_count & "）"
        btnjd_already_end.Text = "已完结" & vbCrLf & "（" & i进度_已完结_count & "）"
    End Sub
    '
    Public Sub Find_allorder_from_hykh(ByVal hykh As String)
        ' Public entry for other code: opens the filter panel, limits the list to one member card,
        ' then runs the all-orders button handler.
        panselect.Visible = True
        btnselect_open.Text = "筛选订单▼"
        txthykh.Text = hykh
        btnjd_all_Click(Me, Nothing)
    End Sub
    '-----------------------------
    Private Sub Optdispmode_dj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_dj.CheckedChanged
        ' Each option raises CheckedChanged both when it is cleared and when it is set, so only
        ' the newly checked one queries. The Visible test prevents any query while the form is
        ' still being built or loaded.
        If Me.Visible = True And Optdispmode_dj.Checked = True Then
            Call Find_sp()
            '---------------------------------------------
        End If
    End Sub

    Private Sub Optdispmode_mx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True And Optdispmode_mx.Checked = True Then
            Call Find_sp()
            '---------------------------------------------

        End If
    End Sub

    Private Sub Optdispmode_tj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = True And Optdispmode_tj.Checked = True Then
            Call Find_sp()
            '---------------------------------------------

        End If
    End Sub

    ''' <summary>
    ''' Gives each display mode its own grid-layout key, such as the form name, the grid name and
    ''' 明细. An empty string is returned when no mode is checked.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        If Optdispmode_dj.Checked = True Then
            Return Me.Name & "." & DGV.Name & ".单据"
        ElseIf Optdispmode_mx.Checked = True Then
            Return Me.Name & "." & DGV.Name & ".明细"
        ElseIf Optdispmode_tj.Checked = True Then
            Return Me.Name & "." & DGV.Name & ".汇总"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the listing for the current progress state and display mode. It is shared by the
    ''' find button, the mode options and the public member-card entry.
    ''' </summary>
    Public Sub Find_sp()
        ' Row autosizing and alternate row colour are turned off before reloading; find_hz
        ' switches them back on after binding.
        DGV.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        DGV.AlternatingRowsDefaultCellStyle.BackColor = Color.Empty
        '---------------------------------
        Call btn_set_color()
        '
        调价ToolStripMenuItem.Visible = False
        调整收货地址自提地址ToolStripMenuItem.Visible = False
        订单发货或订单待自提ToolStripMenuItem.Visible = False
        进度已收货已提货ToolStripMenuItem.Visible = False
        删除订单ToolStripMenuItem.Visible = False
        进度已完结单个订单ToolStripMenuItem.Visible = False
        进度已完结所有已收货已提货的订单ToolStripMenuItem.Visible = False
        订单取消ToolStripMenuItem.Visible = False
        订单退货ToolStripMenuItem.Visible = False
        订单同意取消同意退货ToolStripMenuItem.Visible = False
        拒绝退货拒绝取消ToolStripMenuItem.Visible = False
        发送订单已受理消息ToolStripMenuItem.Visible = False
        发送订单已调价消息ToolStripMenuItem.Visible = False
        发送活动消息ToolStripMenuItem.Visible = True
        '------------------------------------------------------------------
        Select Case curr_jd
            ' The cases cover the same progress values as find_hz's filter, so the menu shown
            ' always matches the kind of rows listed.
            Case "拼团中"
                调价ToolStripMenuItem.Visible = True
                调整收货地址自提地址ToolStripMenuItem.Visible = True
            Case "待支付"
                调价ToolStripMenuItem.Visible = True
                订单取消ToolStripMenuItem.Visible = True
                发送订单已调价消息ToolStripMenuItem.Visible = True
                调整收货地址自提地址ToolStripMenuItem.Visible = True
            Case "待发货"
                订单发货或订单待自提ToolStripMenuItem.Visible = True
                订单取消ToolStripMenuItem.Visible = True
                发送订单已受理消息ToolStripMenuItem.Visible = True
                调整收货地址自提地址ToolStripMenuItem.Visible = True
            Case "待收货"
                进度已收货已提货ToolStripMenuItem.Visible = True
                订单取消ToolStripMenuItem.Visible = True
                调整收货地址自提地址ToolStripMenuItem.Visible = True
            Case "待提货"
                进度已收货已提货ToolStripMenuItem.Visible = True
                订单取消ToolStripMenuItem.Visible = True
                调整收货地址自提地址ToolStripMenuItem.Visible = True
            Case "已收货"
                进度已完结单个订单ToolStripMenuItem.Visible = True
                进度已完结所有已收货已提货的订单ToolStripMenuItem.Visible = True
                订单退货ToolStripMenuItem.Visible = True
            Case "已取消", "已退货"
                删除订单ToolStripMenuItem.Visible = True
            Case "申请取消", "申请退货"
                订单同意取消同意退货ToolStripMenuItem.Visible = True
                拒绝退货拒绝取消ToolStripMenuItem.Visible = True
        End Select
        '
        If Optdispmode_dj.Checked = True Then
            Call find_hz()
        End If
        If Optdispmode_mx.Checked = True Then
            Call find_mx()
        End If
        If Optdispmode_tj.Checked = True Then
            Call find_tj()
        End If
    End Sub
    ''' <summary>
    ''' Lists whole orders, one row each, for the current state and filters, then refreshes the
    ''' counts and clears the detail list.
    ''' </summary>
    Private Sub find_hz()
        Dim SQLReader As OleDbDataReader = Nothing
        Dim SUMCol_Text As String = "会员卡号"
        ' Columns summed into the total row; the total's label goes into the 会员卡号 column, set by
        ' SUMCol_Text.
        Dim String_hjcols() As String = {"商品数量", "商品金额", "配送金额", "积分减免金额", "代金劵减免金额", "商家减免金额", "实收金额"}
        '
        Dim r As OleDbDataReader
        Dim dgvn As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            ' top 3000 caps the result, and the ORDER BY below decides which 3000 rows are kept.
            ' The aliases give the grid column names 拼团订单, 商品数量 and 商品金额.
            SqlStr = "select top 3000  会员卡号,单据编号,下单时间,实收金额,进度,进度时间,拼团_是否活动 as 拼团订单,拼团_是否团主,拼团_成团截止时间,拼团_团主_单据编号,支付方式,配送方式,配送金额,发票,省,市,区,收件地址,收件电话,收件手机,收件人,合计数量 as 商品数量 ,合计金额 as 商品金额,使用积分数,积分减免金额,代金劵号码,代金劵名称,代金劵减免金额,商家减免金额 ,收款时间,备注,销售单号,物流公司,物流单号,发货时间,实退金额,书单单据编号,书单名称,学校,学生年级,学生班级,学生姓名,学生电话,锁单"
            SqlStr = SqlStr & " from 微商城_订单总表"
            '
            Select Case curr_jd
                Case "拼团中"
                    SqlStr = SqlStr & " where 进度 ='拼团中'"
                Case "待支付"
                    SqlStr = SqlStr & " where 进度 ='待支付'"
                Case "待发货"
                    SqlStr = SqlStr & " where 进度 ='待发货'"
                Case "待收货"
                    SqlStr = SqlStr & " where 进度 ='待收货'"
                Case "待提货"
                    SqlStr = SqlStr & " where 进度 ='待提货'"
                Case "已收货"
                    SqlStr = SqlStr & " where 进度 ='已收货'"
                Case "已取消", "已退货"
                    SqlStr = SqlStr & " where 进度 in ('已取消','已退货')"
                Case "申请取消", "申请退货"
                    SqlStr = SqlStr & " where 进度 in ('申请取消','申请退货')"
                Case "已完结"
                    SqlStr = SqlStr & " where 进度 ='已完结'"
                ' With no specific state, the checkbox can hide finished and cancelled orders, but
                ' 已退货 rows still show. The 1=1 condition lets every later filter start with "
                ' and".
                Case Else
                    If chkalljd_already_end_no_disp.Checked = True Then
                        SqlStr = SqlStr & " where 进度 <> '已完结' and 进度 <> '已取消'"
                    Else
                        SqlStr = SqlStr & " where 1=1"
                    End If
            End Select
            '
            If panselect.Visible = True Then
                SqlStr = SqlStr & " and [下单时间] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                '
                If txthykh.Text <> "" Then SqlStr = SqlStr & " and 会员卡号 ='" & Sql_Esc(txthykh.Text) & "'"
                If txtdjbh.Text <> "" Then SqlStr = SqlStr & " and 单据编号 ='" & Sql_Esc(txtdjbh.Text) & "'"
                If cmbshe.Text <> "" Then SqlStr = SqlStr & " and [省] = '" & Sql_Esc(cmbshe.Text) & "'"
                If cmbshi.Text <> "" Then SqlStr = SqlStr & " and [市] = '" & Sql_Esc(cmbshi.Text) & "'"
                If cmbqu.Text <> "" Then SqlStr = SqlStr & " and [区] = '" & Sql_Esc(cmbqu.Text) & "'"
                If (txtaddress.Text <> "") Then SqlStr = SqlStr & " and [收件地址] like '%" & Sql_Esc(txtaddress.Text) & "%'"
                If (txtsjr_xm.Text <> "") Then SqlStr = SqlStr & " and [收件人] like '%" & Sql_Esc(txtsjr_xm.Text) & "%'"
                If (txtsjr_sj.Text <> "") Then SqlStr = SqlStr & " and [收件手机] like '%" & Sql_Esc(txtsjr_sj.Text) & "%'"
                ' Goods filter: the order must have a detail line whose bkid matches a bookinfo
                ' record by barcode and/or name.
                If (txttxm.Text <> "") Or (txtspmc.Text <> "") Then
                    Dim dg_spstrs As String = ""
                    Dim strs_dg_bkid_sp As String = ""
                    '
                    If (txttxm.Text <> "") Then dg_spstrs = dg_spstrs & " and 条形码 like '%" & Sql_Esc(txttxm.Text) & "%'"
                    If (txtspmc.Text <> "") Then dg_spstrs = dg_spstrs & " and 品名 like '%" & Sql_Esc(txtspmc.Text) & "%'"
                    ' Both parts start with " and", so replacing only the first occurrence makes a
                    ' valid WHERE clause. For example, " and 条形码 like '%1%' and 品名 like '%x%'"
                    ' becomes " where 条形码 like '%1%' and 品名 like '%x%'".
                    dg_spstrs = Replace(dg_spstrs, "and", "where", 1, 1)
                    dg_spstrs = "select bkid from bookinfo  " & dg_spstrs
                    strs_dg_bkid_sp = ""
                    strs_dg_bkid_sp = "select 单据编号 from 微商城_订单明细表 where bkid in (" & dg_spstrs & ")"
                    SqlStr = SqlStr & " and [单据编号] in (" & strs_dg_bkid_sp & ")"
                End If
                '
                If cmblock.Text = "已锁单" Then SqlStr = SqlStr & " and [锁单] = 1"
                If cmblock.Text = "未锁单" Then SqlStr = SqlStr & " and [锁单] = 0"
                '
                If cmbsd_sdmc.Text <> "" Then
                    ' When chksd_sdmc_findmode_1 is ticked the book-list name must match exactly;
                    ' otherwise any name containing the text matches.
                    If chksd_sdmc_findmode_1.Checked = False Then
                        SqlStr = SqlStr & " and 书单名称 like '%" & Sql_Esc(cmbsd_sdmc.Text) & "%'"
                    Else
                        SqlStr = SqlStr & " and 书单名称 = '" & Sql_Esc(cmbsd_sdmc.Text) & "'"
                    End If
                End If
                If (cmbsd_xx.Text <> "") Then SqlStr = SqlStr & " and 学校  = '" & Sql_Esc(cmbsd_xx.Text) & "'"
                If (cmbsd_xsnj.Text <> "") Then SqlStr = SqlStr & " and [学生年级] = '" & Sql_Esc(cmbsd_xsnj.Text) & "'"
                If (cmbsd_xsbj.Text <> "") Then SqlStr = SqlStr & " and [学生班级] = '" & Sql_Esc(cmbsd_xsbj.Text) & "'"
                If (cmbsd_xsxm.Text <> "") Then SqlStr = SqlStr & " and [学生姓名] like  '%" & Sql_Esc(cmbsd_xsxm.Text) & "%'"
                If (cmbpsmode.Text <> "") Then SqlStr = SqlStr & " and [配送方式] = '" & Sql_Esc(cmbpsmode.Text) & "'"
                If (txtsd_xsdh.Text <> "") Then SqlStr = SqlStr & " and [学生电话] = '" & Sql_Esc(txtsd_xsdh.Text) & "'"
            End If
            '
            Select Case curr_jd
                Case "拼团中"
                    SqlStr = SqlStr & " order by 拼团_团主_单据编号 desc , 拼团_是否团主 desc "
                Case Else
                    SqlStr = SqlStr & " order by 下单时间 desc "
            End Select
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' The reader fills SQLReader and is handed to the grid helper; the Finally block
            ' closes it.
            CNmain.RunSql(SqlStr.ToString, SQLReader)
            '
            Dt = New DataTable
            '-----------------------------------
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLReader
            ' The table must be filled from the reader before the number, sum and select columns
            ' are added, and all of these come before binding to DGV.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = SUMCol_Text
            CLass_Dgv.T_Sumcol_hjcols = String_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.OC_Dt_Add_No()
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_DT_Add_SumRow()
            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_Dt_To_Dgv()
            '
            '-----------------------------------
            DGV.Columns("会员卡号").Width = 120
            DGV.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            DGV.AlternatingRowsDefaultCellStyle.BackColor = OC_DGV_Row13BackColor
            '
            Select Case curr_jd
                Case "拼团中"
                Case Else
                    DGV.Columns("拼团_是否团主").Visible = False
                    DGV.Columns("拼团_成团截止时间").Visible = False
                    DGV.Columns("拼团_团主_单据编号").Visible = False
            End Select
            Call dgvpt_myorder_font()
            '
            lbmx_djbh_hykh.Text = ""
            ' An empty key clears the goods list, because no order is selected after a reload.
            Call load_goodslist("")
            '
            Call disp_order_num()
            ' Keeps the first two columns in view while scrolling sideways. Exit Sub still runs
            ' the Finally block below.
            DGV.Columns(1).Frozen = True
            Exit Sub
        Catch ex As Exception
            ' Any error while building, running or binding the query is shown to the user, and the
            ' grid is left as it was.
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on both success and failure: closes the reader, restores the cursor and removes
            ' the progress prompt.
            If IsNothing(SQLReader) = False Then SQLReader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub


    '------------
End Class
