Option Compare Text
Imports System.Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class Frmjh_Find
    ''' <summary>
    ''' Shared grid helper reused by every query mode: each search reassigns its table, reader, grid
    ''' and sum settings before filling, and column-header clicks are forwarded to it.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a fresh builder at the start of each query, and the product-summary mode
    ''' reuses it again for each of its subqueries in turn.
    ''' </summary>
    Dim SqlStr As New StringBuilder
    Dim Dt As New DataTable
    Dim Item_Type As String = "商品"
    ''' <summary>
    ''' Ret_djbh fills this with exactly one document number, an empty one on failure; the caller of
    ''' a single-select dialog reads it after DialogResult OK.
    ''' </summary>
    Public Select_djbh() As String
    ''' <summary>
    ''' Date of the row picked by Ret_djbh; it is passed to Check_JZ_Date before voiding, undoing a
    ''' void or changing a remark.
    ''' </summary>
    Dim Select_rq() As Date
    ''' <summary>
    ''' Backing field; assign through Cur_Find_DJ_TYPE so the action buttons follow the kind.
    ''' </summary>
    Dim _Cur_Find_DJ_TYPE As String
    ''' <summary>
    ''' Set by Set_Window_Work_State; the value "单选" makes the Cur_Find_DJ_TYPE setter hide the
    ''' row-action buttons every time the kind is assigned.
    ''' </summary>
    Dim Work_State_str As String = ""
    Private Find_SP_Window_FLag As Boolean = False   '是否开启带商品筛选的面板
    ''' <summary>
    ''' Runs the view-documents permission check with True as its second argument, and if it fails
    ''' the form calls Close right after initialisation.
    ''' </summary>
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_查看单据", True, "") Then
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Assigning the flag to itself goes through the property setter only to lay out the product
    ''' panel; uc_jefw then shows the range control for the current display mode.
    ''' </summary>
    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
        uc_jefw()
    End Sub

    ''' <summary>
    ''' Flips the panel between shown and hidden; the setter redraws the layout.
    ''' </summary>
    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' The setter always calls Find_SP_Windows_Disp, even when the value does not change, so
    ''' assigning this property is how the panel layout gets refreshed.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)
            Find_SP_Window_FLag = value
            Find_SP_Windows_Disp()
        End Set
    End Property


    ''' <summary>
    ''' Keeps Pan_find tall enough to reach the bottom edge of the product panel whenever that panel
    ''' changes size.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub

    ''' <summary>
    ''' When collapsed, Pan_find shrinks to the height of Pandj; when expanded, it reaches the
    ''' bottom of the product panel. The same flag decides whether the "sql" searches ask the panel
    ''' for a condition.
    ''' </summary>
    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            Pan_find.Height = Pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub
    ''' <summary>
    ''' 设置要查找的单据类型，是正式单Jh_zsd还是Jh_ydd
    ''' </summary>
    Public Property Cur_Find_DJ_TYPE() As String
        Get
            Return _Cur_Find_DJ_TYPE
        End Get
        Set(ByVal value As String)
            ' Formal documents get the void and undo-void buttons, and pending ones get approve
            ' and delete. Each enabled state comes from its own permission check, and the remark
            ' button checks a different permission for each kind.
            _Cur_Find_DJ_TYPE = value
            If _Cur_Find_DJ_TYPE = YwDj_Type.Jh_zsd Then
                btndelydd.Visible = False
                BtnDjsh.Visible = False
                btndj_cxzf.Visible = True
                btndj_zf.Visible = True
                btndj_cxzf.Enabled = Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_正式单_作废", False, "")
                btndj_zf.Enabled = Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_正式单_作废", False, "")
                btnchgbz.Enabled = Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_正式单_修改备注", False, "")
            Else
                btndelydd.Visible = True
                BtnDjsh.Visible = True
                BtnDjsh.Enabled = Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_存为正式单", False, "")
                btndelydd.Enabled = Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_待审核单_删除", False, "")
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchgbz.Enabled = Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_待审核单_更改", False, "")
            End If
            ' Runs after the kind branch so single-select mode overrides the visibility set above;
            ' BtnDjsh and BtnSelect_djbh are not touched here.
            If Work_State_str = "单选" Then
                btnlook.Visible = False
                btndelydd.Visible = False
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchgbz.Visible = False
            End If
        End Set
    End Property

    '设置窗体的工作状态
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        ' Stored before the kind is reassigned below, because the Cur_Find_DJ_TYPE setter reads
        ' Work_State_str to hide buttons.
        Work_State_str = _Work_State_str
        Select Case _Work_State_str
            Case "单选"
                BtnSelect_djbh.Visible = True
                ' Full-row selection makes the current row, which Ret_djbh reads, match what the
                ' user clicked.
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Case Else
                BtnSelect_djbh.Visible = False
        End Select
        ' Resets the kind to formal documents. my_Load assigns the same value, and because
        ' Work_State_str persists, the single-select hiding is applied again whichever of the two
        ' runs last.
        Cur_Find_DJ_TYPE = YwDj_Type.Jh_zsd
        Return True
    End Function

    Private Sub my_Load(sender As Object, e As EventArgs) Handles Me.Load
        Cur_Find_DJ_TYPE = YwDj_Type.Jh_zsd
        ' The default date range comes from the shared report start and end dates; no search runs
        ' during load.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Call Fill_Ck(cmbck, YwDj_Type.Jh_zsd, True, True, True)
        Call Fill_Ywdjbz(cmbdjbz)
        Call Uc_Gys1.Fill_Val(False, cmbdjbz)
        Call Fill_Yggh(cmbjsr)
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        ' These four texts are the exact cases matched by the Select Case on cmbqk.Text in every
        ' query builder; a text matching no case adds no payment filter.
        cmbqk.Items.Clear()
        cmbqk.Items.Add("所有")
        cmbqk.Items.Add("已结清")
        cmbqk.Items.Add("未结清")
        cmbqk.Items.Add("未结清且超出了欠款期限")
        cmbqk.Text = "所有"
        Call Fill_StoreName(cmbStoreName, True, True, True)
    End Sub


    ''' <summary>
    ''' Handles both the button and a grid double-click. In single-select mode (button visible), a
    ''' valid row sets DialogResult OK, which closes a modally shown form; otherwise the
    ''' double-click opens the document as btnlook does. Both paths are blocked in the
    ''' product-summary mode.
    ''' </summary>
    Private Sub BtnSelect_djbh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSelect_djbh.Click, DGV.DoubleClick
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If BtnSelect_djbh.Visible = True Then
            If Ret_djbh() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            btnlook_Click(DGV, e)
        End If
    End Sub
    ''' <summary>
    ''' Enter acts only in single-select mode, with the same checks as the double-click path;
    ''' otherwise the key is left to the grid.
    ''' </summary>
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.Enter Then
            If BtnSelect_djbh.Visible = True Then
                If Check_Btn_Allow() = False Then Exit Sub
                If Ret_djbh() Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets Select_djbh to one empty entry first, so a failed call leaves nothing stale for
    ''' callers. A row whose 日期 cell is not a date is rejected without a message; otherwise the
    ''' row's number and date are stored, and an empty number is reported as no selection.
    ''' </summary>
    Private Function Ret_djbh() As Boolean
        ReDim Select_djbh(0) : Select_djbh(0) = ""
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        If Not IsDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value) Then
            Return False
        End If
        ReDim Select_djbh(0)
        Select_djbh(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        ReDim Select_rq(0)
        Select_rq(0) = CDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value)
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' Prints the grid as shown, with the date-range text as subtitle and the layout name of
        ' the current display mode.
        Dim Prn_Dgv As frmprndgv = New frmprndgv(DGV, Get_Tab_Dgv_Name, "进货单", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)  '打印　ｇｒｉｄ
        If Prn_Dgv Is Nothing OrElse Prn_Dgv.IsDisposed Then Exit Sub
        Prn_Dgv.ShowDialog()
        Prn_Dgv.Dispose() : Prn_Dgv = Nothing
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        ' A button search always takes the product condition from the panel, not from an outside
        ' string.
        Call Find_sp("sql")
    End Sub
    'Find_Type 为 "Outform_in_Sqlstr" OR "Sql"  
    Public Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        ' Validation runs first and also refreshes the range control, so each builder sees the
        ' right one visible. Every checked display-mode radio runs its builder, and the product
        ' condition comes from the panel for "sql" or from Outform_in_Sqlstr for
        ' "Outform_in_Sqlstr", compared in lower case.
        If Check_Start_Find_Condition() = False Then Exit Sub
        If Optdispmode_dj.Checked = True Then
            Call Find_sp_hz(Find_Type, Outform_in_Sqlstr)
        End If

        If Optdispmode_mx.Checked = True Then
            Call Find_sp_mx(Find_Type, Outform_in_Sqlstr)
        End If

        If Optdispmode_tj.Checked = True Then
            Call Find_sp_tj(Find_Type, Outform_in_Sqlstr)
        End If
    End Sub
    ''' <summary>
    ''' Detail and product-summary modes filter on line discount through UC_jefwsp, while document
    ''' mode filters on the document total through UC_jefwdj; only the matching control is visible,
    ''' and each builder reads only its own.
    ''' </summary>
    Private Sub uc_jefw()
        If Optdispmode_mx.Checked = True Or Optdispmode_tj.Checked = True Then
            UC_jefwsp.ChkFind_je.Text = "折扣范围："
            UC_jefwsp.Visible = True
            UC_jefwdj.Visible = False
        Else
            UC_jefwdj.ChkFind_je.Text = "单据金额范围："
            UC_jefwdj.Visible = True
            UC_jefwsp.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Needs at least one of valid/void, at least one of purchase/return, and a warehouse; both
    ''' status prompts share one text. Because of these rules the product-summary mode always has at
    ''' least one subquery to build.
    ''' </summary>
    Private Function Check_Start_Find_Condition() As Boolean
        uc_jefw()
        If chkzt_YXDJ.Checked = False And chkzt_ZFDJ.Checked = False Then
            MessageBox.Show("至少需要选择一个单据状态！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If chkzt_JH.Checked = False And chkzt_TH.Checked = False Then
            MessageBox.Show("至少需要选择一个单据状态！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If cmbck.Text = "" Then
            MessageBox.Show("请先选择一个仓库！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    '把输入的文字放进SQL字符串前，将单引号转义
    Private Function Sql_Str(ByVal Value As String) As String
        ' Nothing becomes an empty string; a'b becomes a''b, so the quote stays inside the SQL
        ' literal it is placed in.
        If Value Is Nothing Then Return ""
        Return Value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Line-level search: one row per document line, with product columns from bookinfo and header
    ''' columns from the document, summing 数量, 码洋 and 实洋 under a label in the 品名 column.
    ''' </summary>
    Private Sub Find_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_Text As String = "品名"
        Dim sumcols() As String = New String() {"数量", "码洋", "实洋"}
        Dim SqlWhere_str As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim zb_table As String, mx_table As String
        Dim sqlstr_zb As String, sqlstr_mx As String
        Dim SQLtext As String = ""

        Dim Select_Type As String = "" '商品 或　供应商
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            zb_table = ""
            mx_table = ""
            ' The formal/pending radio picks the header and line table pair; all three builders
            ' use the same pairs.
            If optdjtype_zsd.Checked = True Then

                zb_table = "[进货总表]"
                mx_table = "[进货明细表]"
            Else

                zb_table = "[进货待审核单总表]"
                mx_table = "[进货待审核单明细表]"
            End If

            ' The header subquery adds the supplier name from 供应商信息 by supplier code, so the
            ' supplier filter below compares names taken from Uc_Gys1.Getmc.
            sqlstr_zb = "select [zb].*,[gys].[供应商] from " & zb_table & " zb " & _
                    "left join [供应商信息] gys on zb.供应商编号=gys.供应商编号"
            ' The line subquery joins product data, with bookinfo's 其它属性1 and 其它属性2 exposed as
            ' 微商城分类 and 供应商.
            sqlstr_mx = "select [mx].*,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[单位],[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 from " & mx_table & " mx left join bookinfo on mx.bkid=bookinfo.bkid"

            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag = True Then SQLtext = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                Case "outform_in_sqlstr"
                    SQLtext = Outform_in_Sqlstr
            End Select

            ' The panel condition becomes the only WHERE of the line subquery, so lines not
            ' matching it drop out before the header join.
            If SQLtext <> "" Then sqlstr_mx = sqlstr_mx & " where (" & SQLtext & ")"
            SqlStr = New StringBuilder
            SqlStr.Append("select ").Append( _
                "djmx.单据编号," & _
                "dj.业务类型," & _
                "dj.日期," & _
                "dj.供应商," & _
                "dj.仓库," & _
                "dj.退货," & _
                "dj.作废," & _
                "djmx.[bkid]," & _
                "djmx.[条形码]," & _
                "djmx.[品名]," & _
                "djmx.[类别]," & _
                "djmx.[单位]," & _
                "djmx.数量," & _
                "djmx.单价," & _
                "djmx.折扣," & _
                "djmx.折后单价," & _
                "djmx.码洋," & _
                "djmx.实洋," & _
                "djmx.备注," & _
                "[出版社],版次,著作,译者,开本,装帧,读者对象,页数,微商城分类"
                )
            ' Lines drive the join: the left join from lines to headers keeps every matching line,
            ' and the filters below on dj columns then remove lines whose document fails them.
            SqlStr.Append(" from (").Append(sqlstr_mx).Append(") djmx left join (").Append(sqlstr_zb).Append(") dj on [djmx].[单据编号]=[dj].[单据编号]")

            ' Both bounds are formatted with OC_format_DateTime and wrapped in ### markers, the
            ' same form used for every date literal in this file, and the string goes to
            ' CNmain.RunSql as built.
            SqlStr.Append(" where dj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            ' Document number and delivery-note number match as substrings ('%text%'). Warehouse,
            ' supplier, store and handler below match exactly, and "所有仓库" or "所有门店" means no
            ' filter.
            If Txtdjbh.Text <> "" Then SqlStr.Append(" and djmx.[单据编号] like '%").Append(Sql_Str(Txtdjbh.Text)).Append("%'")
            If txtlhdh.Text <> "" Then SqlStr.Append(" and dj.[来货单号] like '%").Append(Sql_Str(txtlhdh.Text)).Append("%'")
            If cmbck.Text <> "所有仓库" Then SqlStr.Append(" and dj.[仓库]='").Append(Sql_Str(cmbck.Text)).Append("'")
            If cmbdjbz.Text <> "" Then SqlStr.Append(" and dj.[单据备注] like '%").Append(Sql_Str(cmbdjbz.Text)).Append("%'")
            If Uc_Gys1.Getmc <> "" Then SqlStr.Append(" and dj.[供应商]='").Append(Sql_Str(Uc_Gys1.Getmc)).Append("'")
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr.Append(" and  门店名称 = '" & Sql_Str(Me.cmbStoreName.Text) & "'")
            End If
            If cmbjsr.Text <> "" Then SqlStr.Append(" and dj.[经手人]='").Append(Sql_Str(cmbjsr.Text)).Append("'")

            ' The discount-range clause is appended as returned, with no " and " added here, and
            ' is skipped when empty.
            SqlWhere_str = UC_jefwsp.get_sql("djmx.折扣")
            If SqlWhere_str <> "" Then SqlStr.Append(SqlWhere_str)
            ' "已结清" keeps rows with 应付款=0 and "未结清" keeps the rest; the last case also needs 付款期限
            ' to be earlier than the current time.
            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    SqlStr.Append(" and  应付款=0")
                Case "未结清"
                    SqlStr.Append(" and 应付款<>0")
                Case "未结清且超出了欠款期限"
                    SqlStr.Append(" and 付款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应付款<>0")
            End Select
            ' A business-type filter is added only when exactly one of the two boxes is checked;
            ' with both or neither checked, every type stays in.
            If ChkYwlx_tk.Checked = True And ChkYwlx_cgth.Checked = True Then
            Else
                If ChkYwlx_cgth.Checked = True Then SqlStr.Append(" and dj.[业务类型]='").Append(YwDj_Type.Jh_zsd).Append("'")
                If ChkYwlx_tk.Checked = True Then SqlStr.Append(" and dj.[业务类型]='").Append(YwDj_Type.jh_cjtzd).Append("'")
            End If
            ' Same pattern for valid/void and for purchase/return; the start check guarantees at
            ' least one box in each pair, so a pair that is not fully checked adds exactly one
            ' condition.
            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then
            Else
                If chkzt_YXDJ.Checked Then
                    SqlStr.Append(" and dj.[作废]='" & YwDj_Zt.YXDJ & "'")
                End If
                If chkzt_ZFDJ.Checked Then
                    SqlStr.Append(" and dj.[作废]='" & YwDj_Zt.ZFDJ & "'")
                End If
            End If
            If chkzt_JH.Checked And chkzt_TH.Checked Then
            Else
                If chkzt_JH.Checked Then
                    SqlStr.Append(" and dj.[退货]='进货'")
                End If
                If chkzt_TH.Checked Then
                    SqlStr.Append(" and dj.[退货]='退货'")
                End If
            End If

            ' Ordered by document, then by line id, so each document's lines stay together.
            SqlStr.Append(" order by [djmx].[单据编号],[djmx].[id] ")
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            ' A new DataTable each run, and the grid is unbound first, so the helper fills and
            ' binds from scratch.
            Dt = New DataTable
            DGV.DataSource = Nothing
            '******************************************
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader  '数据 一定要 放在 列标题加宽前面 
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sumcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            ' The helper runs in this sequence: read into the table, add the sum row with 作废 as
            ' both column arguments, apply OC_DT_SumRow_DecColVal to 数量 for rows of type jh_cjtzd,
            ' bind to the grid, then colour rows by the 退货 and 作废 columns.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            CLass_Dgv.OC_DT_SumRow_DecColVal("业务类型", YwDj_Type.jh_cjtzd, "数量")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ThDJ_Color("退货")
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            ' Runs on the freshly filled grid so the price and amount columns get Set_DGV_YgQx
            ' applied.
            Call Check_Qx()
        Catch ex As Exception
            MsgBox("查找进货单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The Finally block closes the reader and restores the cursor and progress prompt even
            ' when the query throws; the error is only shown in a message box.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' Document-level search over header rows only, summing quantity, amounts, paid, rounding and
    ''' payable under a label in the 供应商 column.
    ''' </summary>
    Private Sub Find_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_Text As String = "供应商"
        Dim sumcols() As String = New String() {"合计数量", "合计码洋", "合计实洋", "已付款", "去零", "应付款"}
        Dim SqlWhere_str As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim zb_table As String, mx_table As String
        Dim SQLtext As String = ""

        Dim Select_Type As String = "" '商品 或　供应商
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            zb_table = ""
            mx_table = ""
            If optdjtype_zsd.Checked = True Then

                zb_table = "[进货总表]"
                mx_table = "[进货明细表]"
            Else

                zb_table = "[进货待审核单总表]"
                mx_table = "[进货待审核单明细表]"
            End If
            SqlStr = New StringBuilder
            SqlStr.Append("select  单据编号, 业务类型, 日期,gys.供应商,zb.供应商流水号,当日流水号, 仓库")
            SqlStr.Append(" ,zb.合计数量,zb.合计码洋,zb.合计实洋,zb.已付款,zb.去零,zb.应付款,zb.付款期限,退货,作废,单据备注,批次,进货方式,来货单号,工号,zb.门店名称,机器编号,zb.经手人,zb.打印,zb.打印时间,zb.供应商编号")
            SqlStr.Append(" from ").Append(zb_table).Append(" [zb]")
            SqlStr.Append(" left join [供应商信息]  gys on zb.供应商编号=gys.供应商编号")
            ' Date and the other filters act on header fields directly, since this mode has no
            ' line rows.
            SqlStr.Append(" where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            If Txtdjbh.Text <> "" Then SqlStr.Append(" and [单据编号] like '%").Append(Sql_Str(Txtdjbh.Text)).Append("%'")
            If cmbck.Text <> "所有仓库" Then SqlStr.Append(" and [仓库]='").Append(Sql_Str(cmbck.Text)).Append("'")
            If cmbdjbz.Text <> "" Then SqlStr.Append(" and [单据备注] like '%").Append(Sql_Str(cmbdjbz.Text)).Append("%'")
            If Uc_Gys1.Getmc <> "" Then SqlStr.Append(" and [供应商]='").Append(Sql_Str(Uc_Gys1.Getmc)).Append("'")
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr.Append(" and  zb.门店名称 = '" & Sql_Str(Me.cmbStoreName.Text) & "'")
            End If
            If cmbjsr.Text <> "" Then SqlStr.Append(" and [经手人]='").Append(Sql_Str(cmbjsr.Text)).Append("'")
            If txtlhdh.Text <> "" Then SqlStr.Append(" and [来货单号] like '%").Append(Sql_Str(txtlhdh.Text)).Append("%'")
            ' Filters on the document total 合计实洋 instead of discount, matching the control uc_jefw
            ' shows in this mode.
            SqlWhere_str = UC_jefwdj.get_sql("zb.合计实洋")
            If SqlWhere_str <> "" Then SqlStr.Append(SqlWhere_str)
            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    SqlStr.Append(" and  应付款=0")
                Case "未结清"
                    SqlStr.Append(" and 应付款<>0")
                Case "未结清且超出了欠款期限"
                    SqlStr.Append(" and zb.付款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应付款<>0")
            End Select
            If ChkYwlx_tk.Checked = True And ChkYwlx_cgth.Checked = True Then
            Else
                If ChkYwlx_cgth.Checked = True Then SqlStr.Append(" and [业务类型]='").Append(YwDj_Type.Jh_zsd).Append("'")
                If ChkYwlx_tk.Checked = True Then SqlStr.Append(" and [业务类型]='").Append(YwDj_Type.jh_cjtzd).Append("'")
            End If
            If chkzt_YXDJ.Checked = True And chkzt_ZFDJ.Checked = True Then
            Else
                If chkzt_YXDJ.Checked Then
                    SqlStr.Append(" and [作废]='").Append(YwDj_Zt.YXDJ).Append("'")
                End If
                If chkzt_ZFDJ.Checked Then
                    SqlStr.Append(" and [作废]='").Append(YwDj_Zt.ZFDJ).Append("'")
                End If
            End If
            If chkzt_JH.Checked = True And chkzt_TH.Checked = True Then
            Else
                If chkzt_JH.Checked Then
                    SqlStr.Append(" and [退货]='").Append("进货").Append("'")
                End If
                If chkzt_TH.Checked Then
                    SqlStr.Append(" and [退货]='").Append("退货").Append("'")
                End If
            End If
            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag = True Then SQLtext = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                Case "outform_in_sqlstr"
                    SQLtext = Outform_in_Sqlstr
            End Select

            ' Products are matched without a join: the panel condition picks bkid values from
            ' bookinfo, those pick document numbers from the line table, and a document is kept if
            ' any of its lines matches, so it still appears once.
            If SQLtext <> "" Then
                Dim sqlstr_bookinfo As String = "select [bkid] from [bookinfo] where " & SQLtext
                Dim sqlstr_djbh As String = "select [单据编号] from " & mx_table & " where [bkid] in (" & sqlstr_bookinfo & ")"
                SqlStr.Append(" and [单据编号] in (" & sqlstr_djbh & ")")
            End If
            SqlStr.Append(" order by [单据编号]")
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable
            DGV.DataSource = Nothing
            '******************************************
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader  '数据 一定要 放在 列标题加宽前面 
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sumcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            ' Same sum-row handling as the detail mode, but applied to the 合计数量 column.
            CLass_Dgv.OC_DT_SumRow_DecColVal("业务类型", YwDj_Type.jh_cjtzd, "合计数量")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ThDJ_Color("退货")
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            Call Check_Qx()
        Catch ex As Exception
            MsgBox("查找进货单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Per-product totals: one row per bkid with purchase, return, subtotal and void figures, built
    ''' from up to three grouped subqueries joined by UNION ALL, summed again by bkid and then
    ''' joined to bookinfo.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_Text As String = "品名"
        Dim sumcols() As String = New String() {"采购数量", "采购码洋", "采购实洋", _
                                                "退货数量", "退货码洋", "退货实洋", _
                                                "小计数量", "小计码洋", "小计实洋", _
                                                "作废数量"}
        Dim SqlWhere_str As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing

        Dim sql1 As String = ""
        Dim sql2 As String = ""
        Dim sql3 As String = ""
        Dim sql4 As String = ""
        Dim sqlstr_mx As String = ""
        Dim sqlstr_where As StringBuilder

        Dim zb_table As String, mx_table As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim SQLtext As String = ""
        Try
            zb_table = ""
            mx_table = ""
            If optdjtype_zsd.Checked = True Then

                zb_table = "[进货总表]"
                mx_table = "[进货明细表]"
            Else

                zb_table = "[进货待审核单总表]"
                mx_table = "[进货待审核单明细表]"
            End If
            ' Shared FROM/WHERE tail reused by every subquery. It has no business-type filter, and
            ' the supplier is matched by code from GetBh because this join carries no supplier
            ' name.
            sqlstr_where = New StringBuilder
            sqlstr_where.Append(" from  ").Append(mx_table).Append("  djmx left join ").Append(zb_table).Append(" dj on [djmx].[单据编号]=[dj].[单据编号]")
            sqlstr_where.Append(" where dj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            If Txtdjbh.Text <> "" Then sqlstr_where.Append(" and djmx.[单据编号] like '%").Append(Sql_Str(Txtdjbh.Text)).Append("%'")
            If txtlhdh.Text <> "" Then sqlstr_where.Append(" and dj.[来货单号] like '%").Append(Sql_Str(txtlhdh.Text)).Append("%'")
            If cmbck.Text <> "所有仓库" Then sqlstr_where.Append(" and dj.[仓库]='").Append(Sql_Str(cmbck.Text)).Append("'")
            If cmbdjbz.Text <> "" Then sqlstr_where.Append(" and dj.[单据备注] like '%").Append(Sql_Str(cmbdjbz.Text)).Append("%'")
            If Uc_Gys1.GetBh <> "" Then sqlstr_where.Append(" and dj.[供应商编号]='").Append(Sql_Str(Uc_Gys1.GetBh)).Append("'")
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                sqlstr_where.Append(" and  门店名称 = '" & Sql_Str(Me.cmbStoreName.Text) & "'")
            End If
            If cmbjsr.Text <> "" Then sqlstr_where.Append(" and dj.[经手人]='").Append(Sql_Str(cmbjsr.Text)).Append("'")
            SqlWhere_str = UC_jefwsp.get_sql("djmx.折扣")
            If SqlWhere_str <> "" Then sqlstr_where.Append(SqlWhere_str)
            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    sqlstr_where.Append(" and  应付款=0")
                Case "未结清"
                    sqlstr_where.Append(" and 应付款<>0")
                Case "未结清且超出了欠款期限"
                    sqlstr_where.Append(" and 付款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应付款<>0")
            End Select
            ' Void lines: every void document counts here whatever its purchase/return state, and
            ' only the 作废 columns are filled.
            If chkzt_ZFDJ.Checked Then
                SqlStr = New StringBuilder
                SqlStr.Append("select djmx.bkid ,0 as 采购数量,0 as 采购码洋,0 as 采购实洋,0 as 退货数量,0 as 退货码洋,0 as 退货实洋 , sum(djmx.统计用数量) as 作废数量 , sum(djmx.码洋) as 作废码洋, sum(djmx.实洋) as 作废实洋  ")
                SqlStr.Append(sqlstr_where.ToString)
                SqlStr.Append(" and dj.[作废]='" & YwDj_Zt.ZFDJ & "'")
                SqlStr.Append("  GROUP by [djmx].[bkid]  ")
                sql1 = SqlStr.ToString
            End If
            ' Valid purchase lines fill only the 采购 columns; each branch returns the same ten
            ' columns in the same order, which UNION ALL requires.
            If chkzt_YXDJ.Checked And chkzt_JH.Checked Then
                SqlStr = New StringBuilder
                SqlStr.Append("select djmx.bkid  , sum(djmx.统计用数量) as 采购数量 , sum(djmx.码洋) as 采购码洋, sum(djmx.实洋) as 采购实洋,0 as 退货数量,0 as 退货码洋,0 as 退货实洋,0 as 作废数量,0 as 作废码洋,0 as 作废实洋  ")
                SqlStr.Append(sqlstr_where.ToString)
                SqlStr.Append(" and dj.[作废]='" & YwDj_Zt.YXDJ & "'")
                SqlStr.Append(" and dj.[退货]='进货'")
                SqlStr.Append("  GROUP by [djmx].[bkid]  ")
                sql2 = SqlStr.ToString
            End If

            ' Valid returns are multiplied by -1, so a return line stored with 统计用数量 -3
            ' contributes 退货数量 3; with 10 purchased, the later subtotal 采购数量 - 退货数量 gives 7.
            If chkzt_YXDJ.Checked And chkzt_TH.Checked Then
                SqlStr = New StringBuilder
                SqlStr.Append("select djmx.bkid  ,0 as 采购数量,0 as 采购码洋,0 as 采购实洋, sum(djmx.统计用数量 * -1) as 退货数量 , sum(djmx.码洋 * -1) as 退货码洋, sum(djmx.实洋 * -1) as 退货实洋,0 as 作废数量,0 as 作废码洋,0 as 作废实洋  ")
                SqlStr.Append(sqlstr_where.ToString)
                SqlStr.Append(" and dj.[作废]='" & YwDj_Zt.YXDJ & "'")
                SqlStr.Append(" and dj.[退货]='退货'")
                SqlStr.Append("  GROUP by [djmx].[bkid]  ")
                sql3 = SqlStr.ToString
            End If
            ' Each present subquery is appended followed by " union all", and the last one is cut
            ' off by length, so "   (A) union all   (B) union all" becomes "   (A) union all   (B)
            ' ".
            sql4 = ""
            If sql2 <> "" Then
                sql4 = sql4 & "   (" & sql2 & ") union all"
            End If
            If sql3 <> "" Then
                sql4 = sql4 & "   (" & sql3 & ") union all"
            End If
            If sql1 <> "" Then
                sql4 = sql4 & "   (" & sql1 & ") union all"
            End If
            ' Exit Sub here still runs the Finally block, which resets the cursor and closes the
            ' prompt.
            If sql4 = "" Then
                MessageBox.Show("您还没有选择筛选条件!")
                Exit Sub
            Else
                sql4 = sql4.Substring(0, sql4.Length - "union all".Length)
                ' The union is wrapped without an alias when LOC_Str_DbType is "access" and as
                ' derived table ppp otherwise.
                Select Case LOC_Str_DbType
                    Case "access"
                        sql4 = "select  *  from " & sql4
                    Case Else
                        sql4 = "select  *  from (" & sql4 & ") ppp"
                End Select
            End If
            ' The second pass sums the union per bkid, so a product with purchases, returns and
            ' voids ends up as a single row.
            Dim sqlstr_hz As String = "select bkid,sum(采购数量) as 采购数量,sum(采购码洋) as 采购码洋," & _
                    "sum(采购实洋) as 采购实洋,sum(退货数量) as 退货数量,sum(退货码洋) as 退货码洋," & _
                    "sum(退货实洋) as 退货实洋,sum(作废数量) as 作废数量,sum(作废码洋) as 作废码洋," & _
                    "sum(作废实洋) as 作废实洋"
            Select Case LOC_Str_DbType
                Case "access"
                    sqlstr_hz = sqlstr_hz & " from (" & sql4 & ") group by bkid"
                Case Else
                    sqlstr_hz = sqlstr_hz & " from (" & sql4 & ") hhh group by hhh.bkid"
            End Select
            ' Subtotals subtract the already negated return sums; 单价 here comes from bookinfo, not
            ' from the document lines.
            sqlstr_mx = "select mx.bkid,bookinfo.[条形码],bookinfo.[品名],bookinfo.[类别],bookinfo.[单位],bookinfo.单价" & _
                ",mx.采购数量,mx.采购码洋,mx.采购实洋" & _
                ",mx.退货数量,mx.退货码洋,mx.退货实洋" & _
                ",(mx.采购数量-mx.退货数量) as 小计数量" & _
                ",(mx.采购码洋-mx.退货码洋) as 小计码洋" & _
                ",(mx.采购实洋-mx.退货实洋) as 小计实洋" & _
                ",mx.作废数量 ,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商  from (" & sqlstr_hz & ")   mx left join bookinfo on mx.bkid=bookinfo.bkid"

            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag = True Then SQLtext = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                Case "outform_in_sqlstr"
                    SQLtext = Outform_in_Sqlstr
            End Select

            ' Unlike the other modes, the product condition filters the finished per-product rows,
            ' after all summing.
            If SQLtext <> "" Then sqlstr_mx = sqlstr_mx & " where (" & SQLtext & ")"

            sqlstr_mx = sqlstr_mx & " order by bookinfo.[品名]"

            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(sqlstr_mx, SQLreader)
            DGV.DataSource = Nothing
            '******************************************
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader  '数据 一定要 放在 列标题加宽前面 
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sumcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            ' No column names go to the sum row here, and no row colouring is applied, since these
            ' rows carry no status columns.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Call Check_Qx()
        Catch ex As Exception
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        ' The list covers price and amount columns from all three modes, so any one grid lacks
        ' some of these names.
        Call Set_DGV_YgQx(DGV, New String() {"单价", "折后单价", "码洋", "实洋", "合计码洋", "合计实洋", "已付款", "去零", "应付款"}, _
                                                   New String() {})
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Header clicks are passed to the helper by column index.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' Opens the column-settings menu at the mouse position for the layout name of the current
        ' mode.
        Dim Frmdgv As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        Frmdgv.Left = MousePosition.X
        Frmdgv.Top = MousePosition.Y
        Frmdgv.ShowDialog()
        Frmdgv.Dispose() : Frmdgv = Nothing

    End Sub


    ''' <summary>
    ''' Opens the current row's document of the current kind through Look_YWDJ; btncopydj differs
    ''' only in passing True as the last argument.
    ''' </summary>
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        Dim djbh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
        Else
            djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
            Look_YWDJ(Cur_Find_DJ_TYPE, djbh, False, False)
        End If
    End Sub

    Private Sub btncopydj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopydj.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        Dim djbh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
        Else
            djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
            Look_YWDJ(Cur_Find_DJ_TYPE, djbh, False, True)
        End If

    End Sub
    Private Sub optdjtype_zsd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdjtype_zsd.CheckedChanged
        ' Both radios' handlers fire on a switch. Each recomputes the kind from optdjtype_zsd, and
        ' only the one whose radio became checked searches, so a switch runs one search, and none
        ' while the form is hidden.
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, YwDj_Type.Jh_zsd, YwDj_Type.Jh_ydd)
        If Me.Visible = True And optdjtype_zsd.Checked = True Then Call Find_sp("sql")
    End Sub
    Private Sub optdjtype_ydd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdjtype_ydd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, YwDj_Type.Jh_zsd, YwDj_Type.Jh_ydd)
        If Me.Visible = True And optdjtype_ydd.Checked = True Then Call Find_sp("sql")
    End Sub

    Private Sub Optdispmode_dj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_dj.CheckedChanged
        ' Display-mode radios follow the same rule: only the newly checked one reruns the search,
        ' with its own builder.
        If Me.Visible = True And Optdispmode_dj.Checked = True Then Call Find_sp("sql")
    End Sub

    Private Sub Optdispmode_mx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True And Optdispmode_mx.Checked = True Then Call Find_sp("sql")
    End Sub

    Private Sub Optdispmode_tj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = True And Optdispmode_tj.Checked = True Then Call Find_sp("sql")
    End Sub

    ''' <summary>
    ''' Deletes every selected row's document as a pending document, renumbers the sequence column,
    ''' then searches again. The confirmation comes before rows are collected, so it can appear with
    ''' nothing selected.
    ''' </summary>
    Private Sub btndelydd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelydd.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If MsgBox("您确认要删除这些选中的单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim select_djbh() As String = New String() {}
        If Select_Dgv_Rows(DGV, "单据编号", select_djbh, False, False, True, False) Then
            Call Del_YWDJ(YwDj_Type.Jh_ydd, select_djbh, True, "", True)
            Call CLass_Dgv.OC_Dgv_XH_rewrite()
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
            Call Find_sp("sql")
        Else
            MsgBox("您还没有选中单据，请点击表格选择单据")
        End If
    End Sub

    ''' <summary>
    ''' Works on the current row only: Ret_djbh picks it, Check_JZ_Date vets its date, a temporary
    ''' Frmjh undoes the void, and the list refreshes only on success.
    ''' </summary>
    Private Sub btndj_cxzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndj_cxzf.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If Ret_djbh() = False Then Exit Sub
        If Not Check_JZ_Date(Select_rq(0)) Then Exit Sub
        Dim Frmjh1 As Frmjh = New Frmjh("", True)   '只用了其作废的程序 参数无意义
        If Frmjh1.Dj_CXZF(Select_djbh(0)) Then
            Call Find_sp("sql")
        End If
        Frmjh1.Dispose() : Frmjh1 = Nothing
    End Sub

    ''' <summary>
    ''' Same flow as undo-void, but calls Dj_ZF to void the document.
    ''' </summary>
    Private Sub btndj_zf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndj_zf.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If Ret_djbh() = False Then Exit Sub
        If Not Check_JZ_Date(Select_rq(0)) Then Exit Sub
        Dim Frmjh1 As Frmjh = New Frmjh("", True)   '只用了其作废的程序 参数无意义
        If Frmjh1.Dj_ZF(Select_djbh(0)) Then
            Call Find_sp("sql")
        End If
        Frmjh1.Dispose() : Frmjh1 = Nothing
    End Sub
    ''' <summary>
    ''' One layout name per display mode, for example Frmjh_Find.DGV.明细 in detail mode if the form
    ''' and grid keep those names; printing, column settings and CLass_Dgv all share it.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        If Optdispmode_dj.Checked Then
            Return Me.Name & "." & DGV.Name & ".单据"
        ElseIf Optdispmode_mx.Checked Then
            Return Me.Name & "." & DGV.Name & ".明细"
        ElseIf Optdispmode_tj.Checked Then
            Return Me.Name & "." & DGV.Name & ".汇总"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Product-summary rows hold bkid and totals but no 单据编号 column, so every document action is
    ''' refused in that mode.
    ''' </summary>
    Private Function Check_Btn_Allow() As Boolean
        If Optdispmode_tj.Checked Then
            MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub btnprn_mult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn_mult.Click
        ' Shows the batch-print menu at the mouse position.
        Me.ContextMenuStrip2.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 批量打印指定单据编号范围内的单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量打印指定单据编号范围内的单据ToolStripMenuItem.Click
        ' Range printing is left entirely to the Frmprndj_mult dialog; no grid selection is used.
        Dim frmPrnDJ_mult As New Frmprndj_mult
        frmPrnDJ_mult.ShowDialog()
        frmPrnDJ_mult.Dispose()
    End Sub

    ''' <summary>
    ''' Prints all selected documents; the kind is taken from the radio directly, which drives
    ''' Cur_Find_DJ_TYPE too.
    ''' </summary>
    Private Sub 打印表格中选中的单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打印表格中选中的单据ToolStripMenuItem.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        Dim Ret As Boolean = False
        Dim select_djbh() As String = New String() {}
        If Select_Dgv_Rows(DGV, "单据编号", select_djbh, False, False, True, False) Then
            Dim frmPrnDJ_mult As New Frmprndj_mult
            frmPrnDJ_mult.PRN_mule_dj(IIf(optdjtype_zsd.Checked, YwDj_Type.Jh_zsd, YwDj_Type.Jh_ydd), select_djbh)
            frmPrnDJ_mult.Dispose()
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
        End If
    End Sub

    ''' <summary>
    ''' Loads the current row's remark. If loading fails, the dialog is disposed without being
    ''' shown, and the list refreshes only when the dialog returns OK.
    ''' </summary>
    Private Sub btnchgbz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgbz.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If Ret_djbh() = False Then Exit Sub
        If Not Check_JZ_Date(Select_rq(0)) Then Exit Sub
        Dim Frm_bz As New frminput_chg_bz
        If Frm_bz.Load_dj_bz(Select_djbh(0), Cur_Find_DJ_TYPE) = False Then Frm_bz.Dispose() : Exit Sub
        If Frm_bz.ShowDialog() = Windows.Forms.DialogResult.OK Then Call Find_sp("sql")
        Frm_bz.Dispose()
    End Sub

    ''' <summary>
    ''' Passes the selected pending documents to Frmdjsh with the formal kind as target, and
    ''' refreshes on OK.
    ''' </summary>
    Private Sub BtnDjsh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDjsh.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        Dim select_djbh() As String = New String() {}
        If Select_Dgv_Rows(DGV, "单据编号", select_djbh, False, False, True, False) Then
            Dim frm As New Frmdjsh(YwDj_Type.Jh_zsd, select_djbh)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then Call Find_sp("sql")
            frm.Dispose()
        Else
            MsgBox("您还没有选中单据，请点击表格选择单据")
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, the selected documents are handed to Look_DJ_jh_HB to be printed as one
    ''' merged document of the current kind.
    ''' </summary>
    Private Sub btnprn_hb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnprn_hb.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If MsgBox("您确认要将这些选中的单据合并为一张单据进行打印吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim Ret As Boolean = False
        Dim select_djbh() As String = New String() {}
        If Select_Dgv_Rows(DGV, "单据编号", select_djbh, False, False, True, False) Then
            Call Look_DJ_jh_HB(select_djbh, Cur_Find_DJ_TYPE)
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
        End If
    End Sub

    ''' <summary>
    ''' Right-click hands the grid, mouse position and current kind to the shared context handler.
    ''' </summary>
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, Cur_Find_DJ_TYPE)
    End Sub

End Class
