' Searches wholesale sales documents and shows them in DGV in one of three layouts: one row per
' document, one row per document line, or one row per product with sale, return and void totals.
' Find_sp checks the filters and then dispatches to Find_sp_hz, Find_sp_mx or Find_sp_tj. Each of
' these builds SQL from the filter controls, runs it through CNmain.RunSql and lets the shared
' CLass_Dgv fill a DataTable, add a totals row and bind the grid. The Cur_Find_DJ_TYPE property
' keeps buttons and menus in step with the chosen document tables and permissions. Row actions
' read 单据编号 from the grid and re-run the search after a change; in 单选 mode the form returns the
' picked number through Select_djbh.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
''' <summary>
''' Because of Option Compare Text, every =, &lt;&gt; and Select Case test on strings in this class
''' compares textually, so letter case does not matter. The fields are shared by the three search
''' methods: CLass_Dgv is reused for every fill, while SqlStr and Dt are replaced at the start of
''' each search.
''' </summary>
Public Class frmpf_find
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As New Text.StringBuilder
    Private Dt As New DataTable
    Private Item_Type As String = "商品"   '查书的时候，可能是查订单或者查单据
    ''' <summary>
    ''' Public so the code that opened this form can read element 0 after the form ends with
    ''' DialogResult.OK; Ret_djbh always leaves exactly one element, and an empty string means
    ''' nothing was picked.
    ''' </summary>
    Public Select_djbh() As String
    ''' <summary>
    ''' Holds the date from the same grid row as Select_djbh(0); the void and edit actions pass it
    ''' to Check_JZ_Date before they change anything.
    ''' </summary>
    Private Select_rq() As Date
    ''' <summary>
    ''' Backing field of Cur_Find_DJ_TYPE; assign through the property so the button states are
    ''' refreshed as well.
    ''' </summary>
    Private _Cur_Find_DJ_TYPE As String
    ''' <summary>
    ''' Set by Set_Window_Work_State; the value 单选 turns the form into a picker and makes the
    ''' Cur_Find_DJ_TYPE setter hide the editing buttons.
    ''' </summary>
    Private Work_State_str As String = ""
    ''' <summary>
    ''' True while the product filter control is expanded; only then does a "sql" search include
    ''' that control's conditions.
    ''' </summary>
    Private Find_SP_Window_FLag As Boolean = False
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' If OC_Check_Ygqx refuses the permission to view wholesale documents, Close is called and
        ' the rest of the constructor is skipped.
        If OC_Check_Ygqx("批发销售_查看单据", True, "") = False Then
            Me.Close()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Sets the default document type first, which runs the property setter and applies the button
    ''' permissions, then fills every filter with its default. The three status combos are filled
    ''' with the exact texts that the Select Case blocks in the search methods test for, so renaming
    ''' an item here means renaming the matching case there too.
    ''' </summary>
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cur_Find_DJ_TYPE = YwDj_Type.Pf_zsd

        ' The payment-date pickers further down start from the same default range as these
        ' document-date pickers.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Fill_Ck(cmbck, YwDj_Type.Pf_zsd, True, True, True)
        Fill_Yggh(cmbywy)
        Fill_Yggh(cmbjsr)
        Fill_Ywdjbz(cmbdjbz)

        ' Uc_kh1 receives the start-date picker; its Getmc and GetBh values later become the
        ' customer filter.
        Uc_kh1.Fill_Val(False, DTPrq1)

        ' The product filter control is filled here but stays hidden until btnfind_sp expands it.
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)

        cmbqk.Items.Clear()
        cmbqk.Items.Add("所有")
        cmbqk.Items.Add("已结清")
        cmbqk.Items.Add("未结清")
        cmbqk.Items.Add("未结清且超出了欠款期限")
        cmbqk.Text = "所有"

        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_Khlb(cmbkhlb)

        cmbwl_state.Items.Clear()
        cmbwl_state.Items.Add("所有")
        cmbwl_state.Items.Add("已发货")
        cmbwl_state.Items.Add("未发货")
        cmbwl_state.Text = "所有"
        dtpdkrq1.Value = Get_ReportFind_Start_Date()
        dtpdkrq2.Value = Get_ReportFind_End_Date()

        cmbqs_state.Items.Clear()
        cmbqs_state.Items.Add("所有")
        cmbqs_state.Items.Add("已签收")
        cmbqs_state.Items.Add("未签收")
        cmbqs_state.Text = "所有"
    End Sub

    ''' <summary>
    ''' Assigning the flag its own value runs the property setter, so the panel height and button
    ''' caption are laid out once the form is visible; uc_jefw then shows the range control that
    ''' matches the current layout.
    ''' </summary>
    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
        uc_jefw()
    End Sub


    ''' <summary>
    ''' Toggles the product filter through the property so the layout is updated together with the
    ''' flag.
    ''' </summary>
    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' The setter always calls Find_SP_Windows_Disp, even when the value does not change, which
    ''' me_Shown relies on.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(value As Boolean)
            Find_SP_Window_FLag = value
            Find_SP_Windows_Disp()
        End Set
    End Property
    ''' <summary>
    ''' Keeps Pan_find tall enough to show the whole product filter control whenever that control
    ''' changes size.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    ''' <summary>
    ''' Collapsed, the panel is as tall as Pandj and the product filter is hidden; expanded, the
    ''' panel reaches down to the bottom edge of UC_find_windows_sp1.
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
    ''' Besides storing the type, the setter decides which actions are offered. For Pf_zsd, the type
    ''' chosen when optdjtype_zsd is checked, the void and undo-void buttons are shown and
    ''' delete/approve hidden; for any other value it is the reverse. Each shown button and each
    ''' change menu item is enabled only when OC_Check_Ygqx grants its matching permission.
    ''' </summary>
    Public Property Cur_Find_DJ_TYPE As String
        Get
            Return _Cur_Find_DJ_TYPE
        End Get
        Set(ByVal value As String)
            _Cur_Find_DJ_TYPE = value
            If _Cur_Find_DJ_TYPE = YwDj_Type.Pf_zsd Then
                btndelydd.Visible = False
                BtnDjsh.Visible = False
                btndj_cxzf.Visible = True
                btndj_zf.Visible = True

                btndj_cxzf.Enabled = OC_Check_Ygqx("批发销售_正式单_作废", False, "")
                btndj_zf.Enabled = OC_Check_Ygqx("批发销售_正式单_作废", False, "")

                更改_单据备注ToolStripMenuItem.Enabled = OC_Check_Ygqx("批发销售_正式单_修改备注", False, "")
                更改_收货地址信息ToolStripMenuItem.Enabled = OC_Check_Ygqx("批发销售_正式单_修改备注", False, "")
                更改_物流信息ToolStripMenuItem.Enabled = OC_Check_Ygqx("批发销售_正式单_修改备注", False, "")
            Else
                btndelydd.Visible = True
                BtnDjsh.Visible = True
                BtnDjsh.Enabled = OC_Check_Ygqx("批发销售_存为正式单", False, "")
                btndelydd.Enabled = OC_Check_Ygqx("批发销售_待审核单_删除", False, "")
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                更改_单据备注ToolStripMenuItem.Enabled = OC_Check_Ygqx("批发销售_待审核单_更改", False, "")
                更改_收货地址信息ToolStripMenuItem.Enabled = OC_Check_Ygqx("批发销售_待审核单_更改", False, "")
                更改_物流信息ToolStripMenuItem.Enabled = OC_Check_Ygqx("批发销售_待审核单_更改", False, "")
            End If
            ' Picker mode hides the view, delete, void and change buttons whatever the type, so
            ' this test has to run after the branches above, which may have made them visible.
            If Work_State_str = "单选" Then
                btnlook.Visible = False
                btndelydd.Visible = False
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchg.Visible = False
            End If

        End Set
    End Property
    ''' <summary>
    ''' Stores the mode before assigning Cur_Find_DJ_TYPE, so the setter already sees 单选 when it
    ''' runs. my_Load assigns the type again later, and the stored mode is applied then as well. Any
    ''' other string keeps normal mode; the function always returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str
        Select Case _Work_State_str
            Case "单选"
                BtnSelect_djbh.Visible = True
                ' Full-row selection makes a click anywhere on a row set it as the current row
                ' that Ret_djbh reads.
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Case Else
                BtnSelect_djbh.Visible = False
        End Select
        Cur_Find_DJ_TYPE = YwDj_Type.Pf_zsd
        Return True
    End Function

    ''' <summary>
    ''' Handles both the select button and a double-click on the grid. In picker mode it stores the
    ''' current row's number and sets DialogResult, which closes a modally shown form; otherwise a
    ''' double-click opens the document just as btnlook does. Check_Btn_Allow blocks both in the
    ''' per-product layout, whose rows have no 单据编号.
    ''' </summary>
    Private Sub BtnSelect_djbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_djbh.Click, DGV.DoubleClick
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If BtnSelect_djbh.Visible = True Then
            If Ret_djbh() = False Then
                Exit Sub
            End If
            Me.DialogResult = DialogResult.OK
        Else
            btnlook_Click(DGV, e)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the grid only acts in picker mode, where it does the same as the select button.
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.Enter Then

            If BtnSelect_djbh.Visible = True Then
                If Check_Btn_Allow() = False Then Exit Sub
                If Ret_djbh() = False Then
                    Exit Sub
                End If
                Me.DialogResult = DialogResult.OK
            End If

        End If
    End Sub
    ''' <summary>
    ''' Reads the current row into Select_djbh(0) and Select_rq(0) and returns True only when a
    ''' non-empty number was found. Select_djbh is reset to one empty element first, so a failed
    ''' call never leaves an earlier pick behind.
    ''' </summary>
    Private Function Ret_djbh() As Boolean
        ReDim Select_djbh(0)
        Select_djbh(0) = ""
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        ' A row whose 日期 cell does not hold a date makes the function return its default value
        ' False without a message, leaving Select_djbh(0) empty and Select_rq unchanged.
        If IsDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value) = False Then
            Exit Function
        End If

        ReDim Select_djbh(0)
        ' A DBNull cell becomes an empty string through ToString and is rejected by the check
        ' below.
        Select_djbh(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        ReDim Select_rq(0)
        Select_rq(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Prints the grid as it is shown, with the selected date range as header text; it passes the
    ''' same layout-specific key that was used when the grid was filled.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim Frmprndgv1 As New frmprndgv(DGV, Get_Tab_Dgv_Name, "批发单", _
                                        "起始时间:" & DTPrq1.Text & vbCrLf & _
                                        "终止时间:" & DTPrq2.Text)
        ' The print dialog is skipped if the print form is already disposed once it has been
        ' constructed.
        If Frmprndgv1 Is Nothing OrElse Frmprndgv1.IsDisposed = True Then
            Exit Sub
        End If
        Frmprndgv1.ShowDialog()
        Frmprndgv1.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click

        Find_sp("sql")
    End Sub

    ''' <summary>
    ''' Public entry point for every search. Find_Type "sql" takes the product condition from
    ''' UC_find_windows_sp1 when it is expanded, while "outform_in_sqlstr" uses Outform_in_Sqlstr, a
    ''' WHERE fragment that each layout applies to its bookinfo query. Each layout compares
    ''' Find_Type after ToLower, so letter case does not matter; any other value searches without a
    ''' product condition.
    ''' </summary>
    Public Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        ' Nothing is searched when this check on "kh" returns False.
        If OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") = False Then
            Exit Sub
        End If
        If Check_Start_Find_Condition() = False Then
            Exit Sub
        End If

        ' Each checked layout option runs its own search, and every search refills the same grid.
        If Optdispmode_dj.Checked Then
            Find_sp_hz(Find_Type, Outform_in_Sqlstr)
        End If
        If Optdispmode_mx.Checked Then
            Find_sp_mx(Find_Type, Outform_in_Sqlstr)
        End If
        If Optdispmode_tj.Checked Then
            Find_sp_tj(Find_Type, Outform_in_Sqlstr)
        End If

    End Sub
    ''' <summary>
    ''' In the line and product layouts the range filter applies to each line's discount, and in the
    ''' document layout to the document total. Only the matching control is shown, and the search
    ''' methods read UC_jefwsp or UC_jefwdj to match.
    ''' </summary>
    Private Sub uc_jefw()
        If Optdispmode_mx.Checked Or Optdispmode_tj.Checked Then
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
    ''' Runs uc_jefw first so the visible range control matches the layout about to be searched. The
    ''' search is rejected when both boxes of either status pair are cleared or no warehouse is
    ''' chosen, so the search methods can rely on at least one of chkzt_YXDJ/chkzt_ZFDJ and one of
    ''' chkzt_XS/chkzt_TH being checked.
    ''' </summary>
    Private Function Check_Start_Find_Condition() As Boolean
        uc_jefw()

        If chkzt_YXDJ.Checked = False And chkzt_ZFDJ.Checked = False Then
            MessageBox.Show("至少需要选择一个单据状态！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If chkzt_XS.Checked = False And chkzt_TH.Checked = False Then
            MessageBox.Show("至少需要选择一个单据状态！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If cmbck.Text = "" Then
            MessageBox.Show("请先选择一个仓库！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Doubles each single quote so typed text stays inside the quoted SQL literal it is placed in,
    ''' and turns Nothing into an empty string. Example: O'Neil becomes O''Neil. Values such as
    ''' dates, OC_Get_lb_Son output and type constants are appended without it.
    ''' </summary>
    Private Function SqlEsc(ByVal s As String) As String
        If s Is Nothing Then
            Return ""
        End If
        Return s.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Builds one row per document line. Innermost, the detail table is joined to bookinfo and, if
    ''' there is a product condition, filtered by it. That result (djmx) is left-joined to the
    ''' header-plus-customer query (dj) on 单据编号, and the header filters go into the outer WHERE;
    ''' because those filters compare dj columns, detail lines without a matching header drop out.
    ''' </summary>
    Private Sub Find_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Title_Sum_Col As String = "品名"
        Dim Sumcols() As String = {"数量", "码洋", "实洋", "提成金额", "成本金额", _
                                   "毛利金额"}
        Dim spStr As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim djmx_tab_name As String = ""
        Dim dj_tab_name As String = ""
        Dim dj_zb_sql As String = ""
        Dim sp_sql As String = ""

        Dim jefwinfo As String
        Cursor = Cursors.WaitCursor
        Try
            '*******************************************决定表名开始*********************************
            djmx_tab_name = ""
            dj_tab_name = ""
            ' optdjtype_zsd selects 批发总表/批发明细表, otherwise the 待审核单 pair; the other two search
            ' methods use the same rule, which has to stay in step with Cur_Find_DJ_TYPE.
            If optdjtype_zsd.Checked Then
                dj_tab_name = "[批发总表]"
                djmx_tab_name = "[批发明细表]"
            Else
                dj_tab_name = "[批发待审核单总表]"
                djmx_tab_name = "[批发待审核单明细表]"
            End If
            '*******************************************决定表名结束*********************************

            '****************************************生成单据总表查询子SQL语句********************
            dj_zb_sql = "select [zb].*,[kh].[客户] from " & dj_tab_name & " zb left join [客户信息] kh" & _
                        " on zb.客户编号=kh.客户编号"
            '****************************************生成单据总表查询子SQL语句********************

            '*********************************************生成商品子查询语句******************

            '-------------2012-10-27升级,引入了UC_jefw----------------------

            sp_sql = "select [mx].*,[bookinfo].[条形码],[bookinfo].品名,[bookinfo].[类别],[bookinfo].[单位],[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,bookinfo.[数量] as [库存数] from " & djmx_tab_name & _
                " mx left join bookinfo on mx.bkid=bookinfo.bkid"
            '*******************************************生成商品子查询语句*******************
            '----------------------------******************************---------------------
            Select Case Find_Type.ToLower
                ' The product filter control's conditions are used only while it is expanded; when
                ' it is collapsed, whatever it still holds is ignored.
                Case "sql"
                    If Find_SP_Window_FLag = True Then
                        spStr = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    spStr = Outform_in_Sqlstr
            End Select
            ' The product condition is wrapped in parentheses so that an OR inside it cannot spill
            ' outside the WHERE.
            If spStr <> "" Then
                sp_sql = sp_sql & " where (" & spStr & ")"
            End If

            '****************************************生成单据明细查询子SQL语句********************

            SqlStr = New Text.StringBuilder
            ' The column list uses the aliases produced by the subqueries: 微商城分类 and 供应商 are
            ' bookinfo's 其它属性1 and 其它属性2, and 库存数 is bookinfo's own 数量 column, not the line
            ' quantity.
            SqlStr.Append("select ").Append( _
                   "djmx.单据编号,").Append( _
                   "dj.业务类型,").Append( _
                   "dj.日期,").Append( _
                   "dj.客户,").Append( _
                   "dj.仓库,").Append( _
                   "dj.退货,").Append( _
                   "dj.作废,").Append( _
                   "djmx.[bkid],").Append( _
                   "djmx.[条形码],").Append( _
                   "djmx.品名,").Append( _
                   "djmx.[类别],").Append( _
                   "djmx.[单位],").Append( _
                   "djmx.数量,").Append( _
                   "djmx.单价,").Append( _
                   "djmx.折扣,").Append( _
                   "djmx.折后单价,").Append( _
                   "djmx.码洋,").Append( _
                   "djmx.实洋,").Append( _
                   "djmx.备注,").Append( _
                   "djmx.提成点数,").Append( _
                   "djmx.提成金额,").Append( _
                   "djmx.成本单价,").Append( _
                   "djmx.成本金额,").Append( _
                   "djmx.毛利金额,").Append( _
                   "djmx.毛利率,").Append( _
                   "[出版社],版次,著作,译者,开本,装帧,读者对象,页数,微商城分类,供应商,").Append( _
                   "djmx.提货数量,").Append( _
                   "djmx.提货日期,").Append( _
                   "djmx.库存数")
            SqlStr.Append( _
                 " from (" & sp_sql & ") djmx" & _
                " left join (" & dj_zb_sql & ")" & _
                " dj on [djmx].[单据编号]=[dj].[单据编号]")

            ' Dates are formatted with OC_format_DateTime and placed between ### markers; every
            ' date-range and overdue test in this form uses these markers, while 实际到款日期 further
            ' down is compared with quoted strings instead.
            SqlStr.Append( _
                   " where dj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            ' Document number and remark match anywhere in the text through %...%; the warehouse
            ' filter is skipped for 所有仓库, and the other combos are skipped when empty.
            If Txtdjbh.Text <> "" Then
                SqlStr.Append(" and djmx.[单据编号] like ").Append("'%").Append(SqlEsc(Txtdjbh.Text)).Append("%'")
            End If
            If cmbck.Text <> "所有仓库" Then
                SqlStr.Append(" and dj.[仓库]=").Append("'").Append(SqlEsc(cmbck.Text)).Append("'")
            End If
            If cmbywy.Text <> "" Then
                SqlStr.Append(" and dj.[业务员]=").Append("'").Append(SqlEsc(cmbywy.Text)).Append("'")
            End If
            If cmbjsr.Text <> "" Then
                SqlStr.Append(" and dj.[经手人]=").Append("'").Append(SqlEsc(cmbjsr.Text)).Append("'")
            End If
            If cmbdjbz.Text <> "" Then
                SqlStr.Append(" and dj.[单据备注] like ").Append("'%").Append(SqlEsc(cmbdjbz.Text)).Append("%'")
            End If
            ' Compares the customer name, which comes from the 客户信息 join inside dj.
            If Uc_kh1.Getmc <> "" Then
                SqlStr.Append(" and [客户]=").Append("'").Append(SqlEsc(Uc_kh1.Getmc)).Append("'")
            End If

            ' get_sql receives the column to test and returns either an empty string or a
            ' condition fragment that is appended exactly as returned.
            jefwinfo = UC_jefwsp.get_sql("djmx.折扣")
            If jefwinfo <> "" Then
                SqlStr.Append(jefwinfo)
            End If

            ' Category filter: OC_Get_lb_Son supplies the list placed inside IN (...), and a row
            ' is kept when its customer's 类别 is in that list.
            If cmbkhlb.Text <> "" Then
                SqlStr.Append(" and [客户] in (select 客户 from 客户信息 where 类别 in (").Append(OC_Get_lb_Son(cmbkhlb.Text, "客户") & ")").Append(")")
            End If


            ' An empty text and 所有门店 both mean no store filter.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr.Append(" and  门店名称 = '" & SqlEsc(cmbStoreName.Text) & "'")
            End If

            ' 已结清 keeps 应收款=0, 未结清 keeps non-zero 应收款, and the last option also requires 收款期限 to
            ' be earlier than the current time; a text outside the list adds nothing.
            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    SqlStr.Append(" and  应收款=0")
                Case "未结清"
                    SqlStr.Append(" and 应收款<>0")
                Case "未结清且超出了欠款期限"
                    SqlStr.Append(" and dj.收款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应收款<>0")
            End Select

            ' Shipped means a non-empty 物流单号; under SQL rules a NULL 物流单号 matches neither choice,
            ' because NULL fails both = '' and <> ''.
            Select Case cmbwl_state.Text
                Case "所有"
                Case "已发货"
                    SqlStr.Append(" and  dj.物流单号<>''")
                Case "未发货"
                    SqlStr.Append(" and dj.物流单号=''")
            End Select

            ' Applied only while the checkbox is ticked, and both ends of the range are inclusive.
            If chksjdkrq.Checked Then
                SqlStr.Append(" and dj.实际到款日期 >='" & dtpdkrq1.Value.ToString(OC_format_DateTime) & "'  and dj.实际到款日期 <= '" & dtpdkrq2.Value.ToString(OC_format_DateTime) & "'")
            End If

            ' Same pattern as the shipping filter, tested on 签收日期.
            Select Case cmbqs_state.Text
                Case "所有"
                Case "已签收"
                    SqlStr.Append(" and  dj.签收日期<>''")
                Case "未签收"
                    SqlStr.Append(" and dj.签收日期=''")
            End Select
            ' With both boxes cleared the search stops; Exit Sub inside Try still runs Finally,
            ' which closes the reader if any, restores the cursor and closes the prompt. Both
            ' checked adds no condition, and one checked limits 业务类型 to Pf_zsd or Pf_cjtzd.
            If ChkYwlx_tk.Checked = False And ChkYwlx_xsth.Checked = False Then
                MessageBox.Show("至少需要选择一种业务类型！")
                Exit Sub
            ElseIf ChkYwlx_tk.Checked = True And ChkYwlx_xsth.Checked = True Then
            ElseIf ChkYwlx_xsth.Checked = True Then
                SqlStr.Append(" and dj.[业务类型]=").Append("'" & YwDj_Type.Pf_zsd & "'")
            ElseIf ChkYwlx_tk.Checked = True Then
                SqlStr.Append(" and dj.[业务类型]=").Append("'" & YwDj_Type.Pf_cjtzd & "'")
            End If
            ' Check_Start_Find_Condition has ensured at least one box of each pair is checked, so
            ' this block adds a condition only when exactly one is checked. Example: only
            ' chkzt_YXDJ checked appends and dj.[作废]='YwDj_Zt.YXDJ value'; both checked append
            ' nothing.
            If chkzt_YXDJ.Checked = False Or chkzt_ZFDJ.Checked = False Then
                If chkzt_YXDJ.Checked = True Then
                    SqlStr.Append(" and dj.[作废]=").Append("'" & YwDj_Zt.YXDJ & "'")
                End If
                If chkzt_ZFDJ.Checked = True Then
                    SqlStr.Append(" and dj.[作废]=").Append("'" & YwDj_Zt.ZFDJ & "'")
                End If
            End If
            If chkzt_XS.Checked = False Or chkzt_TH.Checked = False Then
                If chkzt_XS.Checked = True Then
                    SqlStr.Append(" and dj.[退货]=").Append("'销售'")
                End If
                If chkzt_TH.Checked = True Then
                    SqlStr.Append(" and dj.[退货]=").Append("'退货'")
                End If
            End If


            ' Ordering by number and then id keeps each document's lines together and in id order.
            SqlStr.Append(" order by [djmx].[单据编号],[djmx].[id] ")
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            ' Unbinding the grid and giving the helper a fresh DataTable keeps rows of the
            ' previous search out of this result.
            Dt = New DataTable
            DGV.DataSource = Nothing
            ' Every T_ property is set before OC_SQLreader_fill_DT because the fill uses them
            ' together with the open reader; colouring runs last, after the grid is bound, keyed
            ' on the 退货 and 作废 columns.
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SQLreader
                .T_Dgv = DGV
                .T_Sumcol_Text = Title_Sum_Col
                .T_Sumcol_hjcols = Sumcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Get_Tab_Dgv_Name()

                '按记录逐条填充DT
                .OC_SQLreader_fill_DT()

                '将所有作废的数量改为0
                .OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")

                '将所有采购退货的数值变成负的
                CLass_Dgv.OC_DT_SumRow_DecColVal("业务类型", YwDj_Type.Pf_cjtzd, "数量")


                '将DT填充到DGV中去.
                CLass_Dgv.OC_Dt_To_Dgv()
                CLass_Dgv.Set_Dgv_djzt_ThDJ_Color("退货")
                CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            End With
            '*************************************************************************
            Check_Qx()
            '************************
        Catch ex As Exception
            ' Any exception from building, running or displaying the query is reported in a
            ' message box and not rethrown.
            MsgBox("查找批发单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed whether the search succeeded, failed or left early.
            If IsNothing(SQLreader) = False Then
                SQLreader.Close()
            End If
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub
    ''' <summary>
    ''' One row per document header, read from the header table joined to 客户信息 for the customer
    ''' name. Unlike the other layouts, the product condition does not bring bookinfo columns into
    ''' the result: it becomes a nested IN that keeps a document when any of its detail lines has a
    ''' matching bkid.
    ''' </summary>
    Private Sub Find_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Title_Sum_Col As String = "客户"
        Dim Sumcols() As String = {"合计数量", "合计码洋", "合计实洋", "已收款", "去零", _
                                   "应收款", "合计提成金额", "合计成本金额", "合计毛利金额"}
        Dim spStr As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim djmx_tab_name As String
        Dim djzb_tab_name As String
        Dim sp_sql As String

        Dim Cols_name As String
        Dim jefwinfo As String
        Cursor = Cursors.WaitCursor
        Try
            '*******************************************决定表名开始*********************************
            djzb_tab_name = ""
            djmx_tab_name = ""
            If optdjtype_zsd.Checked Then
                djzb_tab_name = "[批发总表]"
                djmx_tab_name = "[批发明细表]"
            Else
                djzb_tab_name = "[批发待审核单总表]"
                djmx_tab_name = "[批发待审核单明细表]"
            End If
            '*******************************************决定表名结束*********************************

            SqlStr = New Text.StringBuilder
            ' 客户 is taken explicitly from kh, while unprefixed columns are resolved by the
            ' database across the two joined tables.
            SqlStr.Append("select  单据编号,业务类型, 日期,kh.客户,zb.客户流水号,当日流水号, 仓库")
            SqlStr.Append(" ,zb.合计数量,zb.合计码洋,zb.合计实洋,zb.已收款,zb.去零,zb.应收款,zb.实际到款日期,zb.收款期限,退货,作废,业务员,单据备注,批次,出货方式,工号,zb.门店名称,机器编号,合计成本金额,合计毛利金额,合计毛利率,合计提成金额,zb.结算方式,zb.发货时间,zb.物流单号,zb.物流公司,zb.发货说明,zb.签收日期,zb.签收人,zb.经手人,zb.打印,zb.打印时间,zb.提货进度,zb.客户编号")
            SqlStr.Append(" from ").Append(djzb_tab_name).Append(" [zb] left join [客户信息]  kh on zb.客户编号=kh.客户编号")
            SqlStr.Append(" where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            If Txtdjbh.Text <> "" Then
                SqlStr.Append(" and [单据编号] like ").Append("'%").Append(SqlEsc(Txtdjbh.Text)).Append("%'")
            End If
            If cmbck.Text <> "所有仓库" Then
                SqlStr.Append(" and [仓库]=").Append("'").Append(SqlEsc(cmbck.Text)).Append("'")
            End If
            If cmbywy.Text <> "" Then
                SqlStr.Append(" and [业务员]=").Append("'").Append(SqlEsc(cmbywy.Text)).Append("'")
            End If
            If cmbjsr.Text <> "" Then
                SqlStr.Append(" and [经手人]=").Append("'").Append(SqlEsc(cmbjsr.Text)).Append("'")
            End If
            If cmbdjbz.Text <> "" Then
                SqlStr.Append(" and [单据备注] like ").Append("'%").Append(SqlEsc(cmbdjbz.Text)).Append("%'")
            End If
            If Uc_kh1.Getmc <> "" Then
                SqlStr.Append(" and [客户]=").Append("'").Append(SqlEsc(Uc_kh1.Getmc)).Append("'")
            End If

            ' Here the range applies to zb.合计实洋 through UC_jefwdj, the range control that uc_jefw
            ' shows in this layout.
            jefwinfo = UC_jefwdj.get_sql("zb.合计实洋")
            If jefwinfo <> "" Then
                SqlStr.Append(jefwinfo)
            End If

            If cmbkhlb.Text <> "" Then
                SqlStr.Append(" and [客户] in (select 客户 from 客户信息 where 类别 in (").Append(OC_Get_lb_Son(cmbkhlb.Text, "客户") & ")").Append(")")
            End If


            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr.Append(" and  zb.门店名称 = '" & SqlEsc(cmbStoreName.Text) & "'")
            End If

            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    SqlStr.Append(" and  应收款=0")
                Case "未结清"
                    SqlStr.Append(" and 应收款<>0")
                Case "未结清且超出了欠款期限"
                    SqlStr.Append(" and 收款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应收款<>0")
            End Select

            Select Case cmbwl_state.Text
                Case "所有"
                Case "已发货"
                    SqlStr.Append(" and  物流单号<>''")
                Case "未发货"
                    SqlStr.Append(" and 物流单号=''")
            End Select

            If chksjdkrq.Checked Then
                SqlStr.Append(" and 实际到款日期 >='" & dtpdkrq1.Value.ToString(OC_format_DateTime) & "'  and 实际到款日期 <= '" & dtpdkrq2.Value.ToString(OC_format_DateTime) & "'")
            End If

            Select Case cmbqs_state.Text
                Case "所有"
                Case "已签收"
                    SqlStr.Append(" and  签收日期<>''")
                Case "未签收"
                    SqlStr.Append(" and 签收日期=''")
            End Select
            ' Both boxes checked adds no 作废 condition; otherwise only the checked state is kept.
            If chkzt_YXDJ.Checked = True And chkzt_ZFDJ.Checked = True Then
            Else
                If chkzt_YXDJ.Checked = True Then
                    SqlStr.Append(" and [作废]=").Append("'" & YwDj_Zt.YXDJ & "'")
                End If
                If chkzt_ZFDJ.Checked = True Then
                    SqlStr.Append(" and [作废]=").Append("'" & YwDj_Zt.ZFDJ & "'")
                End If
            End If

            If ChkYwlx_tk.Checked = False And ChkYwlx_xsth.Checked = False Then
                MessageBox.Show("至少需要选择一种业务类型！")
                Exit Sub
            ElseIf ChkYwlx_tk.Checked = True And ChkYwlx_xsth.Checked = True Then
            ElseIf ChkYwlx_xsth.Checked = True Then
                SqlStr.Append(" and [业务类型]=").Append("'" & YwDj_Type.Pf_zsd & "'")
            ElseIf ChkYwlx_tk.Checked = True Then
                SqlStr.Append(" and [业务类型]=").Append("'" & YwDj_Type.Pf_cjtzd & "'")
            End If

            ' Repeats the check on the 销售/退货 pair and stops the search if both are cleared, with
            ' Finally still running.
            If chkzt_XS.Checked = False And chkzt_TH.Checked = False Then
                MsgBox("至少需要选择一个单据状态！")
                Exit Sub
            End If

            If chkzt_XS.Checked = True And chkzt_TH.Checked = True Then
            Else
                If chkzt_XS.Checked = True Then
                    SqlStr.Append(" and [退货]=").Append("'" & "销售" & "'")
                End If
                If chkzt_TH.Checked = True Then
                    SqlStr.Append(" and [退货]=").Append("'" & "退货" & "'")
                End If
            End If

            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag = True Then
                        spStr = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    spStr = Outform_in_Sqlstr
            End Select

            ' Example: with product condition X the appended text is and [单据编号] in (select [单据编号]
            ' from the detail table where [bkid] in (select [bkid] from [bookinfo] where X)); the
            ' detail table follows the same optdjtype_zsd choice as the header table.
            If spStr <> "" Then
                sp_sql = "select [bkid] from [bookinfo] where " & spStr
                Cols_name = "[单据编号] from " & djmx_tab_name & " where [bkid] in (" & sp_sql & ")"
                SqlStr.Append(" and [单据编号] in (select " & Cols_name & ")")
            End If

            SqlStr.Append(" order by [单据编号]")

            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable
            DGV.DataSource = Nothing
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SQLreader
                .T_Dgv = DGV
                .T_Sumcol_Text = Title_Sum_Col
                .T_Sumcol_hjcols = Sumcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Get_Tab_Dgv_Name()

                '按记录逐条填充DT
                .OC_SQLreader_fill_DT()

                '将所有作废的数量改为0
                .OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")

                '计算合计的时候，将所有采购退货的合计数量减去
                .OC_DT_SumRow_DecColVal("业务类型", YwDj_Type.Pf_cjtzd, "合计数量")

                '将DT填充到DGV中去.
                .OC_Dt_To_Dgv()
                ' Colouring comes after binding, keyed on the 退货 and 作废 columns of the header
                ' rows.
                .Set_Dgv_djzt_ThDJ_Color("退货")
                .Set_Dgv_djzt_ZFDJ_Color("作废")
            End With
            '*************************************************************************
            Check_Qx()
            '************************
        Catch ex As Exception
            MsgBox("查找批发单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(SQLreader) = False Then
                SQLreader.Close()
            End If
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' Totals per product in three steps. First, sqlstr1 holds the shared FROM/WHERE over the
    ''' detail table joined to the header, and up to three grouped subqueries (voided, effective
    ''' sales, effective returns) are built from it, each giving the same twelve columns with zeros
    ''' in the columns it does not fill. Next they are combined with UNION ALL and summed again per
    ''' bkid. Finally that result is joined to bookinfo for product data and subtotals.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim sqlstr_hz As String
        Dim sqlstr1 As Text.StringBuilder
        Dim Title_Sum_Col As String = "品名"
        Dim Sumcols() As String = {"销售数量", "销售码洋", "销售实洋", "退货数量", "退货码洋", _
                                   "退货实洋", "小计数量", "小计码洋", "小计实洋", "作废数量", _
                                   "成本金额", "毛利金额", "库存数"}
        Dim spStr As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim djmx_tab_name As String = ""
        Dim dj_tab_name As String = ""
        Dim sub_sql_xs As String = ""
        Dim sub_sql_th As String = ""
        Dim sub_sql_zf As String = ""
        Dim sub_sql_hbtj As String = ""
        Dim sub_sql_sp As String = ""

        Dim jefwinfo As String
        Cursor = Cursors.WaitCursor
        Try
            '*******************************************决定表名开始*********************************
            djmx_tab_name = ""
            dj_tab_name = ""
            If optdjtype_zsd.Checked Then
                dj_tab_name = "[批发总表]"
                djmx_tab_name = "[批发明细表]"
            Else
                dj_tab_name = "[批发待审核单总表]"
                djmx_tab_name = "[批发待审核单明细表]"
            End If
            '*******************************************决定表名结束*********************************

            '****************************************生成单据明细查询子SQL语句********************
            sqlstr1 = New Text.StringBuilder
            ' The detail table is the left side of the join; the header conditions in WHERE drop
            ' lines that have no header.
            sqlstr1.Append(" from  ").Append(djmx_tab_name).Append("  djmx left join ").Append(dj_tab_name).Append(" dj on [djmx].[单据编号]=[dj].[单据编号]")
            sqlstr1.Append( _
                " where dj.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###")
            If Txtdjbh.Text <> "" Then
                sqlstr1.Append(" and djmx.[单据编号] like ").Append("'%").Append(SqlEsc(Txtdjbh.Text)).Append("%'")
            End If
            If cmbck.Text <> "所有仓库" Then
                sqlstr1.Append(" and dj.[仓库]=").Append("'").Append(SqlEsc(cmbck.Text)).Append("'")
            End If
            If cmbywy.Text <> "" Then
                sqlstr1.Append(" and dj.[业务员]=").Append("'").Append(SqlEsc(cmbywy.Text)).Append("'")
            End If
            If cmbjsr.Text <> "" Then
                sqlstr1.Append(" and dj.[经手人]=").Append("'").Append(SqlEsc(cmbjsr.Text)).Append("'")
            End If
            If cmbdjbz.Text <> "" Then
                sqlstr1.Append(" and dj.[单据备注] like ").Append("'%").Append(SqlEsc(cmbdjbz.Text)).Append("%'")
            End If
            ' Filters on 客户编号 through GetBh because this join has no 客户信息 table, whereas the other
            ' layouts compare the customer name.
            If Uc_kh1.GetBh <> "" Then
                sqlstr1.Append(" and dj.[客户编号]=").Append("'").Append(SqlEsc(Uc_kh1.GetBh)).Append("'")
            End If
            If cmbkhlb.Text <> "" Then
                sqlstr1.Append(" and dj.[客户编号] in (select 客户编号 from 客户信息 where 类别 in (").Append(OC_Get_lb_Son(cmbkhlb.Text, "客户") & ")").Append(")")
            End If


            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                sqlstr1.Append(" and  门店名称 = '" & SqlEsc(cmbStoreName.Text) & "'")
            End If

            jefwinfo = UC_jefwsp.get_sql("djmx.折扣")
            If jefwinfo <> "" Then
                sqlstr1.Append(jefwinfo)
            End If


            Select Case cmbqk.Text
                Case "所有"
                Case "已结清"
                    sqlstr1.Append(" and  应收款=0")
                Case "未结清"
                    sqlstr1.Append(" and 应收款<>0")
                Case "未结清且超出了欠款期限"
                    sqlstr1.Append(" and dj.收款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应收款<>0")
            End Select

            Select Case cmbwl_state.Text
                Case "所有"
                Case "已发货"
                    sqlstr1.Append(" and  dj.物流单号<>''")
                Case "未发货"
                    sqlstr1.Append(" and dj.物流单号=''")
            End Select

            If chksjdkrq.Checked Then
                sqlstr1.Append(" and dj.实际到款日期 >='" & dtpdkrq1.Value.ToString(OC_format_DateTime) & "'  and dj.实际到款日期 <= '" & dtpdkrq2.Value.ToString(OC_format_DateTime) & "'")
            End If

            Select Case cmbqs_state.Text
                Case "所有"
                Case "已签收"
                    sqlstr1.Append(" and  dj.签收日期<>''")
                Case "未签收"
                    sqlstr1.Append(" and dj.签收日期=''")
            End Select
            If ChkYwlx_tk.Checked = False And ChkYwlx_xsth.Checked = False Then
                MessageBox.Show("至少需要选择一种业务类型！")
                Exit Sub
            ElseIf ChkYwlx_tk.Checked = True And ChkYwlx_xsth.Checked = True Then
            ElseIf ChkYwlx_xsth.Checked = True Then
                sqlstr1.Append(" and dj.[业务类型]=").Append("'" & YwDj_Type.Pf_zsd & "'")
            ElseIf ChkYwlx_tk.Checked = True Then
                sqlstr1.Append(" and dj.[业务类型]=").Append("'" & YwDj_Type.Pf_cjtzd & "'")
            End If

            '****************************************生成单据明细查询子SQL语句********************

            '************************************开始生成作废的子SQL语句**********************
            If chkzt_ZFDJ.Checked Then
                SqlStr = New Text.StringBuilder
                SqlStr.Append("select djmx.bkid," & _
                              "0 as 销售数量," & _
                              "0 as 销售码洋," & _
                              "0 as 销售实洋," & _
                              "0 as 退货数量," & _
                              "0 as 退货码洋," & _
                              "0 as 退货实洋," & _
                              "SUM(djmx.统计用数量) AS 作废数量," & _
                              "SUM(djmx.码洋) AS 作废码洋," & _
                              "SUM(djmx.实洋) AS 作废实洋," & _
                              "0 AS 成本金额," & _
                              "0 AS 毛利金额  ")
                ' Appending the shared sqlstr1 text keeps the date, warehouse and other filters
                ' identical in every subquery.
                SqlStr.Append(sqlstr1.ToString)
                SqlStr.Append(" and dj.[作废]=").Append("'" & YwDj_Zt.ZFDJ & "'")
                SqlStr.Append("  GROUP by [djmx].[bkid]  ")
                sub_sql_zf = SqlStr.ToString
            End If
            '************************************开始生成作废的子SQL语句**********************


            '************************************生成有效单据中的销售单据********************
            If chkzt_YXDJ.Checked And chkzt_XS.Checked Then
                SqlStr = New Text.StringBuilder
                SqlStr.Append("select djmx.bkid," & _
                              "SUM(djmx.统计用数量) as 销售数量," & _
                              "SUM(djmx.码洋) as 销售码洋," & _
                              "SUM(djmx.实洋) as 销售实洋," & _
                              "0 as 退货数量," & _
                              "0 as 退货码洋," & _
                              "0 as 退货实洋," & _
                              "0 AS 作废数量," & _
                              "0 AS 作废码洋," & _
                              "0 AS 作废实洋," & _
                              "SUM(djmx.成本金额) AS 成本金额," & _
                              "SUM(djmx.毛利金额) AS 毛利金额  ")
                SqlStr.Append(sqlstr1.ToString)
                SqlStr.Append(" and dj.[作废]=").Append("'" & YwDj_Zt.YXDJ & "'")
                SqlStr.Append(" and dj.[退货]=").Append("'" & "销售" & "'")
                SqlStr.Append("  GROUP by [djmx].[bkid]  ")
                sub_sql_xs = SqlStr.ToString
            End If

            '************************************生成有效单据中的退货单据********************
            If chkzt_YXDJ.Checked And chkzt_TH.Checked Then
                SqlStr = New Text.StringBuilder
                SqlStr.Append("select djmx.bkid," & _
                              "0 as 销售数量," & _
                              "0 as 销售码洋," & _
                              "0 as 销售实洋," & _
                              "SUM(djmx.统计用数量 * -1) AS 退货数量," & _
                              "SUM(djmx.码洋 * -1) AS 退货码洋," & _
                              "SUM(djmx.实洋 * -1) AS 退货实洋," & _
                              "0 as 作废数量," & _
                              "0 as 作废码洋," & _
                              "0 as 作废实洋," & _
                              "SUM(djmx.成本金额) AS 成本金额," & _
                              "SUM(djmx.毛利金额) AS 毛利金额  ")
                SqlStr.Append(sqlstr1.ToString)
                SqlStr.Append(" and dj.[作废]=").Append("'" & YwDj_Zt.YXDJ & "'")
                SqlStr.Append(" and dj.[退货]=").Append("'" & "退货" & "'")
                SqlStr.Append("  GROUP by [djmx].[bkid]  ")
                sub_sql_th = SqlStr.ToString
            End If
            '************************************生成有效单据中的退货单据********************

            '****************************************生成汇总合并的子SQL语句开始********************
            sub_sql_hbtj = ""
            If sub_sql_xs <> "" Then
                sub_sql_hbtj = sub_sql_hbtj & "   (" & sub_sql_xs & ") union all"
            End If
            If sub_sql_th <> "" Then
                sub_sql_hbtj = sub_sql_hbtj & "   (" & sub_sql_th & ") union all"
            End If
            If sub_sql_zf <> "" Then
                sub_sql_hbtj = sub_sql_hbtj & "   (" & sub_sql_zf & ") union all"
            End If
            '****************************************生成汇总合并的子SQL语句结束********************
            If sub_sql_hbtj = "" Then
                MessageBox.Show("您还没有选择筛选条件!")
                Exit Sub
            Else
                ' Removes the last nine characters. Example: with sales and voids chosen, '   (S)
                ' union all   (Z) union all' becomes '   (S) union all   (Z) '.
                sub_sql_hbtj = sub_sql_hbtj.Substring(0, sub_sql_hbtj.Length - "union all".Length)
            End If
            '********************生成汇总合并的SQL语句*******************
            Select Case LOC_Str_DbType
                Case "access"
                    sub_sql_hbtj = "select  *  from " & sub_sql_hbtj
                Case Else
                    sub_sql_hbtj = "select  *  from (" & sub_sql_hbtj & ") ppp"
            End Select

            ' Sums the combined rows again by bkid, so a product that appears in several
            ' subqueries ends up as one row. Example: one bkid with a sales row of 销售数量 10 and a
            ' return row of 退货数量 3 becomes a single row holding 10 and 3.
            sqlstr_hz = "select bkid,sum(销售数量) as 销售数量,sum(销售码洋) as 销售码洋,sum(销售实洋) as 销售实洋,sum(退货数量) as 退货数量,sum(退货码洋) as 退货码洋,sum(退货实洋) as 退货实洋,sum(作废数量) as 作废数量,sum(作废码洋) as 作废码洋,sum(作废实洋) as 作废实洋,sum(成本金额) as 成本金额,sum(毛利金额) as 毛利金额"
            Select Case LOC_Str_DbType
                Case "access"
                    sqlstr_hz = sqlstr_hz & " from (" & sub_sql_hbtj & ") group by bkid"
                Case Else
                    sqlstr_hz = sqlstr_hz & " from (" & sub_sql_hbtj & ") hhh group by hhh.bkid"
            End Select
            '********************生成汇总合并的SQL语句*******************
            '************************************第一步********************


            '****************************************第二步************************************

            '****************************************生成商品子查询语句开始
            sub_sql_sp = "select mx.bkid,bookinfo.[条形码],bookinfo.品名,bookinfo.[类别],bookinfo.[单位],bookinfo.单价,mx.销售数量,mx.销售码洋,mx.销售实洋,mx.退货数量,mx.退货码洋,mx.退货实洋,(mx.销售数量-mx.退货数量) as 小计数量,(mx.销售码洋-mx.退货码洋) as 小计码洋,(mx.销售实洋-mx.退货实洋) as 小计实洋,mx.成本金额,mx.毛利金额,mx.作废数量,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商,bookinfo.数量 as 库存数  from (" & sqlstr_hz.ToString & ")   mx left join bookinfo on mx.bkid=bookinfo.bkid"
            '****************************************生成商品子查询语句结束
            '********************************************************************************

            '****************************************第三步************************************
            '****************************************生成商品子查询语句开始
            Select Case Find_Type.ToLower
                Case "sql"
                    If Find_SP_Window_FLag = True Then
                        spStr = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    spStr = Outform_in_Sqlstr
            End Select

            ' The product condition is applied after aggregation, so it chooses which products are
            ' listed but never changes their totals.
            If spStr <> "" Then
                sub_sql_sp = sub_sql_sp & " where (" & spStr & ")"
            End If
            '****************************************生成商品子查询语句结束
            sub_sql_sp = sub_sql_sp & " order by [品名]"

            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' The final result has no 单据编号 column, which is why Check_Btn_Allow refuses row
            ' actions in this layout.
            CNmain.RunSql(sub_sql_sp, SQLreader)
            DGV.DataSource = Nothing
            Dt = New DataTable
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SQLreader
                .T_Dgv = DGV
                .T_Sumcol_Text = Title_Sum_Col
                .T_Sumcol_hjcols = Sumcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Get_Tab_Dgv_Name()
                .OC_SQLreader_fill_DT()
                ' Passes Nothing where the other layouts pass 作废, because voided figures here
                ' already sit in separate 作废 columns.
                .OC_DT_Add_SumRow(Nothing, Nothing, "", "")
                .OC_Dt_To_Dgv()
            End With
            '*************************************************************************
            Check_Qx()
            '************************
        Catch ex As Exception
            ' The same error report as the other layouts; Finally still closes the reader and
            ' clears the prompt.
            MsgBox("查找单据出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(SQLreader) = False Then
                SQLreader.Close()
            End If
            Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' The list mixes line-level and document-level cost and profit column names, so one call to
    ''' Set_DGV_YgQx covers whichever layout was just filled. It runs after every fill because each
    ''' fill rebinds the grid.
    ''' </summary>
    Private Sub Check_Qx()
        Dim Check_ygqx_Cols() As String = {"成本单价", "成本金额", "毛利金额", "毛利率", "合计成本金额", _
                                           "合计毛利金额", "合计毛利率"}
        Dim Align_Cols() As String = {}
        Call Set_DGV_YgQx(DGV, Check_ygqx_Cols, Align_Cols)
    End Sub
    ''' <summary>
    ''' Header-click sorting is passed to CLass_Dgv, which was given the grid and table during the
    ''' last fill.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

   
    ''' <summary>
    ''' Opens the grid settings dialog at the mouse position, keyed by the name of the current
    ''' layout.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frmDgvMenu1 As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        With frmDgvMenu1
            .Left = MousePosition.X
            .Top = MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With

    End Sub
    ''' <summary>
    ''' Opens the current row's document through Look_YWDJ with the current type; btncopydj makes
    ''' the same call with True as the last argument.
    ''' </summary>
    Private Sub btnlook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Dim djbh As String
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        djbh = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString

        Call Look_YWDJ(Cur_Find_DJ_TYPE, djbh, False, False)


    End Sub
    Private Sub btncopydj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopydj.Click
        Dim djbh As String

        If Check_Btn_Allow() = False Then
            Exit Sub
        End If

        djbh = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString

        Call Look_YWDJ(Cur_Find_DJ_TYPE, djbh, False, True)

    End Sub


    ''' <summary>
    ''' Both document-type handlers compute the type from optdjtype_zsd alone, so the result is
    ''' correct whichever event fires first. A switch raises CheckedChanged on both buttons, but
    ''' only the handler of the newly checked one searches, so one switch runs one search. The
    ''' Me.Visible test stops option changes during form setup from querying.
    ''' </summary>
    Private Sub optdjtype_zsd_CheckedChanged(sender As Object, e As EventArgs) Handles optdjtype_zsd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked = True, YwDj_Type.Pf_zsd, YwDj_Type.Pf_ydd)
        If Me.Visible = True And optdjtype_zsd.Checked = True Then
            Call Find_sp("sql")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the handler above; only this handler searches when optdjtype_ydd becomes checked.
    ''' </summary>
    Private Sub optdjtype_ydd_CheckedChanged(sender As Object, e As EventArgs) Handles optdjtype_ydd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked = True, YwDj_Type.Pf_zsd, YwDj_Type.Pf_ydd)
        If Me.Visible = True And optdjtype_ydd.Checked = True Then
            Call Find_sp("sql")
        End If
    End Sub

    ''' <summary>
    ''' Changing the layout re-runs the search at once; the Me.Visible test avoids a query before
    ''' the form is shown.
    ''' </summary>
    Private Sub Optdispmode_dj_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_dj.CheckedChanged
        If Me.Visible = True And Optdispmode_dj.Checked = True Then
            Call Find_sp("sql")
        End If
    End Sub

    Private Sub Optdispmode_mx_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True And Optdispmode_mx.Checked = True Then
            Call Find_sp("sql")
        End If
    End Sub

    Private Sub Optdispmode_tj_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = True And Optdispmode_tj.Checked = True Then
            Call Find_sp("sql")
        End If
    End Sub

    ''' <summary>
    ''' Deletes documents of type Pf_ydd only, whatever the layout shows; the Cur_Find_DJ_TYPE
    ''' setter makes this button visible only when the type is not Pf_zsd.
    ''' </summary>
    Private Sub btndelydd_Click(sender As Object, e As EventArgs) Handles btndelydd.Click
        Dim reslt As Boolean
        Dim Is_JLH_NEW As Boolean
        Dim Select_Rows() As String
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If MsgBox("您确认要删除这些选中的单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Is_JLH_NEW = 0
        '---------------选择要删除的待审核单单据编号--------------------
        '在表格中选择单据编号
        ReDim Select_Rows(-1)
        ' Select_Dgv_Rows collects the 单据编号 values of the chosen rows into Select_Rows, and its
        ' result decides whether anything is deleted.
        reslt = Select_Dgv_Rows(DGV, "单据编号", Select_Rows, False, False, True, False)

        If reslt = True Then
            Del_YWDJ(YwDj_Type.Pf_ydd, Select_Rows, True, "", True)
            ' Renumbers the grid rows, then the search reloads them from the database.
            CLass_Dgv.OC_Dgv_XH_rewrite()
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
            Call Find_sp("sql")
            Exit Sub
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Acts on one document: Ret_djbh supplies its number and date, Check_JZ_Date can refuse by
    ''' that date, and a frmpf instance created only for this call runs Dj_CXZF. The grid is
    ''' refreshed only when that call reports success, and the instance is disposed either way.
    ''' </summary>
    Private Sub btndj_cxzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndj_cxzf.Click
        Dim Frmpf1 As frmpf
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If Ret_djbh() = False Then
            Exit Sub
        End If
        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If

        Frmpf1 = New frmpf("", True)

        If Frmpf1.Dj_CXZF(Select_djbh(0)) = True Then
            Call Find_sp("sql")
        End If
        Frmpf1.Dispose()
    End Sub

    ''' <summary>
    ''' Same sequence as btndj_cxzf_Click, calling Dj_ZF instead.
    ''' </summary>
    Private Sub btndj_zf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndj_zf.Click
        Dim Frmpf1 As frmpf

        If Check_Btn_Allow() = False Then
            Exit Sub
        End If

        If Ret_djbh() = False Then
            Exit Sub
        End If
        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If
        Frmpf1 = New frmpf("", True)

        If Frmpf1.Dj_ZF(Select_djbh(0)) = True Then
            Call Find_sp("sql")
        End If
        Frmpf1.Dispose()
    End Sub

    ''' <summary>
    ''' Key that names the grid per layout, for example &lt;form name&gt;.&lt;grid name&gt;.明细 in
    ''' the line layout; it is passed to CLass_Dgv, the print form and the grid menu. Returns an
    ''' empty string when no layout option is checked.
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
    ''' Row actions need a 单据编号 column, which only the document and line layouts produce.
    ''' </summary>
    Private Function Check_Btn_Allow() As Boolean
        If Optdispmode_tj.Checked = True Then
            MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Shows the batch print menu at the mouse position.
    ''' </summary>
    Private Sub btnprn_mult_Click(sender As Object, e As EventArgs) Handles btnprn_mult.Click
        ContextMenuStrip2.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    ''' <summary>
    ''' Printing by number range needs no grid selection, so unlike the next handler it does not
    ''' call Check_Btn_Allow.
    ''' </summary>
    Private Sub 批量打印指定单据编号范围内的单据ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 批量打印指定单据编号范围内的单据ToolStripMenuItem.Click
      
        Dim Frmprndj_mult1 As New Frmprndj_mult
        Frmprndj_mult1.ShowDialog()
        Frmprndj_mult1.Dispose()

    End Sub

    Private Sub 打印表格中选中的单据ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 打印表格中选中的单据ToolStripMenuItem.Click
        Dim reslt, select_state_flag As Boolean
        Dim Select_Rows() As String
        Dim Frmprndj_mult1 As Frmprndj_mult

        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        '在表格中选择单据编号
        select_state_flag = False
        ReDim Select_Rows(-1)
        reslt = Select_Dgv_Rows(DGV, "单据编号", Select_Rows, False, False, True, False)

        If reslt = True Then
            Frmprndj_mult1 = New Frmprndj_mult

            ' The document type for printing is taken directly from optdjtype_zsd.
            Frmprndj_mult1.PRN_mule_dj(IIf(optdjtype_zsd.Checked = True, YwDj_Type.Pf_zsd, YwDj_Type.Pf_ydd), Select_Rows)
            Frmprndj_mult1.Dispose()
            Exit Sub
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
            Exit Sub
        End If
    End Sub

  
    ''' <summary>
    ''' Passes Pf_zsd together with the selected numbers to Frmdjsh, and the grid refreshes only
    ''' when that dialog returns OK; the Cur_Find_DJ_TYPE setter shows this button only when the
    ''' type is not Pf_zsd.
    ''' </summary>
    Private Sub BtnDjsh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDjsh.Click
        Dim reslt, select_state_flag As Boolean
        Dim Select_Rows() As String
        Dim frmdjsh1 As Frmdjsh
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        '在表格中选择单据编号
        select_state_flag = False
        ReDim Select_Rows(-1)
        reslt = Select_Dgv_Rows(DGV, "单据编号", Select_Rows, False, False, True, False)

        If reslt = True Then
            frmdjsh1 = New Frmdjsh(YwDj_Type.Pf_zsd, Select_Rows)
            If frmdjsh1.ShowDialog() = DialogResult.OK Then
                Call Find_sp("sql")
            End If
            frmdjsh1.Dispose()
        Else
            MsgBox("您还没有选中单据，请点击表格选择单据")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before selecting rows; Look_DJ_pf_HB receives the selected numbers and
    ''' the current type.
    ''' </summary>
    Private Sub btnprn_hb_Click(sender As Object, e As EventArgs) Handles btnprn_hb.Click
        Dim Reslt As Boolean
        Dim selectrow() As String
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If MsgBox("您确认要将这些选中的单据合并为一张单据进行打印吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        '在表格中选择单据编号
        Reslt = False
        ReDim selectrow(-1)
        '选择单据编号列，
        Reslt = Select_Dgv_Rows(DGV, "单据编号", selectrow, False, False, True, False)
        If Reslt = True Then
            Call Look_DJ_pf_HB(selectrow, Cur_Find_DJ_TYPE)
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
        End If
    End Sub

    ''' <summary>
    ''' Right-click handling is passed on together with the current document type.
    ''' </summary>
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, Cur_Find_DJ_TYPE)
        End If
    End Sub

    ''' <summary>
    ''' The three change handlers share one order: the layout check, Ret_djbh for number and date,
    ''' Check_JZ_Date, then a dialog whose OK triggers a fresh search. The Cur_Find_DJ_TYPE setter
    ''' enables their menu items according to the permissions.
    ''' </summary>
    Private Sub 单据备注ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 更改_单据备注ToolStripMenuItem.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        Dim run_check_select_flag As Boolean

        If Ret_djbh() = False Then
            Exit Sub
        End If

        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If
        Dim frminput_chg_bz1 As New frminput_chg_bz
        ' Load_dj_bz runs before the dialog is shown; when it returns False the dialog is disposed
        ' without ever being shown.
        run_check_select_flag = frminput_chg_bz1.Load_dj_bz(Select_djbh(0), Cur_Find_DJ_TYPE)
        If run_check_select_flag = False Then
            frminput_chg_bz1.Dispose()
            Exit Sub
        End If

        If frminput_chg_bz1.ShowDialog() = DialogResult.OK Then
            frminput_chg_bz1.Dispose()
            Call Find_sp("sql")
        Else
            frminput_chg_bz1.Dispose()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the remark change; the dialog receives only the document number.
    ''' </summary>
    Private Sub 更改_收货地址信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 更改_收货地址信息ToolStripMenuItem.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If

        If Ret_djbh() = False Then
            Exit Sub
        End If

        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If
        Dim frminput_chg_shdzxx1 As New frminput_chg_shdzxx(Select_djbh(0))
        If frminput_chg_shdzxx1.ShowDialog() = DialogResult.OK Then
            Call Find_sp("sql")
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same sequence again, with the logistics dialog.
    ''' </summary>
    Private Sub 更改_物流信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 更改_物流信息ToolStripMenuItem.Click
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If

        If Ret_djbh() = False Then
            Exit Sub
        End If

        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If
        Dim frminput_chg_wlxx1 As New frminput_chg_wlxx(Select_djbh(0))
        If frminput_chg_wlxx1.ShowDialog() = DialogResult.OK Then
            Call Find_sp("sql")
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Shows ContextMenuStrip1 at the mouse position.
    ''' </summary>
    Private Sub btnchg_Click(sender As Object, e As EventArgs) Handles btnchg.Click
        ContextMenuStrip1.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub
End Class
