' Searches 报溢 documents in either the formal table [报溢单] or the pending table [报溢待审核单] by date
' range, warehouse, store, document number, void state and optional product conditions, and shows
' them in DGV as one row per document, one row per line item, or totals per bkid. Find_sp is the
' single entry point: it checks the conditions, and then Find_sp_hz, Find_sp_mx or Find_sp_tj
' builds the SQL, runs it through CNmain and hands the reader to CLass_Dgv, which fills Dt, adds a
' sum row and binds the grid. The Cur_Find_DJ_TYPE setter chooses which action buttons show and
' enables them from permission checks. Set_Window_Work_State puts the form into a pick mode that
' returns the chosen number through Select_djbh with DialogResult OK. Option Compare Text makes
' this file's string comparisons, such as the work-state and combo checks, ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmkcby_Find
    ''' <summary>
    ''' One helper instance is shared by all three query methods, and each of them sets every T_
    ''' property again before filling, so settings from the previous query are overwritten.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Each query method starts this string with a plain assignment, so nothing from an earlier
    ''' query carries over.
    ''' </summary>
    Private SqlStr As String
    ''' <summary>
    ''' Replaced by a new DataTable on every query rather than cleared.
    ''' </summary>
    Private Dt As New DataTable
    Private Item_Type As String = "商品"
    ''' <summary>
    ''' Result of pick mode. Ret_djbh always resizes it to one element, so callers read index 0,
    ''' which holds "" when no valid row was chosen.
    ''' </summary>
    Public Select_djbh() As String
    ''' <summary>
    ''' Date of the picked document, set only when Ret_djbh succeeds. The void, unvoid and note
    ''' buttons pass it to Check_JZ_Date.
    ''' </summary>
    Private Select_rq() As Date
    Private _Cur_Find_DJ_TYPE As String
    ''' <summary>
    ''' Only the value "单选" changes behaviour: it shows BtnSelect_djbh and hides the row action
    ''' buttons.
    ''' </summary>
    Private Work_State_str As String = ""

    ''' <summary>
    ''' False by default, so the product filter panel starts hidden when the form is first shown.
    ''' </summary>
    Private Find_SP_Window_FLag As Boolean = False '显示筛选窗口
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' If the viewing permission check fails, the form is closed and the rest of construction
        ' is skipped.
        If OC_Check_Ygqx("库存报溢_查看单据", True, "") = False Then
            Me.Close()
            Return
        End If
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub
    Private Sub me_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Assigned through the property rather than the field so that the panel layout and button
        ' text are worked out once the form is on screen.
        Me.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        ' Each click flips the flag, and the property setter redraws the panel.
        Me.Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' The setter both stores the flag and redraws, so code that changes visibility should go
    ''' through this property and not through the field.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet As Boolean
        Set(value As Boolean)
            Find_SP_Window_FLag = value
            Find_SP_Windows_Disp()
        End Set
        Get
            Return Find_SP_Window_FLag
        End Get
    End Property
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps Pan_find tall enough to reach the bottom edge of the product filter control
        ' whenever that control changes size.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    Private Sub Find_SP_Windows_Disp()
        ' When hidden, Pan_find shrinks to the height of Pandj. When shown, it grows to the bottom
        ' of UC_find_windows_sp1.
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
    '明细单据的选择状态
    Public Property Cur_Find_DJ_TYPE As String
        Set(value As String)
            _Cur_Find_DJ_TYPE = value
            ' Formal documents can only be voided, unvoided or have their note changed, each
            ' enabled by its own permission. Pending documents get delete and approve instead.
            If _Cur_Find_DJ_TYPE = Mdl_全局变量.YwDj_Type.By_zsd Then
                btndelydd.Visible = False
                BtnDjsh.Visible = False
                btndj_cxzf.Visible = True
                btndj_zf.Visible = True
                btndj_cxzf.Enabled = OC_Check_Ygqx("库存报溢_正式单_作废", False, "")
                btndj_zf.Enabled = OC_Check_Ygqx("库存报溢_正式单_作废", False, "")
                btnchgbz.Enabled = OC_Check_Ygqx("库存报溢_正式单_修改备注", False, "")
            Else
                btndelydd.Visible = True
                BtnDjsh.Visible = True
                BtnDjsh.Enabled = OC_Check_Ygqx("库存报溢_存为正式单", False, "")
                btndelydd.Enabled = OC_Check_Ygqx("库存报溢_待审核单_删除", False, "")
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchgbz.Enabled = OC_Check_Ygqx("库存报溢_待审核单_更改", False, "")
            End If

            ' This runs after the type branch so that pick mode overrides its Visible settings.
            ' BtnDjsh is not hidden here.
            If Work_State_str = "单选" Then
                btnlook.Visible = False
                btndelydd.Visible = False
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchgbz.Visible = False
            End If
        End Set
        Get
            Return _Cur_Find_DJ_TYPE
        End Get
    End Property
    Public Function Set_Window_Work_State(_Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str
        Select Case _Work_State_str
            Case "单选" '正常选择状态
                BtnSelect_djbh.Visible = True
                ' Full-row selection makes a click pick the whole row that Ret_djbh reads.
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Case Else
                BtnSelect_djbh.Visible = False
        End Select
        Cur_Find_DJ_TYPE = YwDj_Type.By_zsd
        Return True
    End Function
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The type is set before the date range and combo boxes are filled. Fill_Ck receives the
        ' formal type.
        Cur_Find_DJ_TYPE = YwDj_Type.By_zsd
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Ck(cmbck, YwDj_Type.By_zsd, True, True, True)
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Fill_StoreName(cmbStoreName, True, True, True)
    End Sub
    Private Sub BtnSelect_djbh_Click(sender As Object, e As EventArgs) Handles BtnSelect_djbh.Click, DGV.DoubleClick
        ' Handles both the button and a double-click on the grid. In pick mode it returns the
        ' selection and sets DialogResult OK, which closes a modal form. Otherwise it opens the
        ' document through btnlook_Click. Check_Btn_Allow blocks the totals view, whose rows are
        ' not documents.
        If Check_Btn_Allow() = False Then Return
        If BtnSelect_djbh.Visible = True Then
            If Ret_djbh() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            btnlook_Click(DGV, e)
        End If
    End Sub
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        ' Enter acts only in pick mode and does nothing otherwise.
        If e.KeyCode = Keys.Enter Then
            If BtnSelect_djbh.Visible = True Then
                If Check_Btn_Allow() = False Then Return
                If Ret_djbh() Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        End If
    End Sub
    Private Function Ret_djbh() As Boolean
        ' Resets the result to a single "" first, so every failure path leaves "" instead of a
        ' stale number.
        ReDim Select_djbh(0)
        Select_djbh(0) = ""

        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        ' A row whose 日期 cell is not a date is rejected silently, and Select_rq is then left as it
        ' was.
        If IsDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value) = False Then Return False
        ReDim Select_djbh(0)
        Select_djbh(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        ReDim Select_rq(0)
        Select_rq(0) = CDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value)
        ' An empty 单据编号 counts as no selection even though the date was valid.
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The print form receives the grid, the layout key of the current mode, and the date range
        ' as header text.
        Dim Frm As frmprndgv = New frmprndgv(DGV, Get_Tab_Dgv_Name, "报溢单", "起始时间:" & DTPrq1.Text & vbNewLine & "终止时间:" & DTPrq2.Text)
        If Frm Is Nothing OrElse Frm.IsDisposed Then Return
        Frm.ShowDialog()
        Frm.Dispose()

    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        ' "sql" means the product conditions come from the filter panel, if it is shown.
        Find_sp("sql", "")
    End Sub

    ''' <summary>
    ''' Find_Type is compared in lower case. "sql" takes product conditions from the panel,
    ''' "outform_in_sqlstr" uses the condition passed in by the caller, and any other value adds no
    ''' product filter. The display modes are option buttons, so only one of the three query methods
    ''' runs.
    ''' </summary>
    Public Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        If Check_Start_Find_Condition() = False Then Return

        If Optdispmode_dj.Checked Then Find_sp_hz(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_mx.Checked Then Find_sp_mx(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_tj.Checked Then Find_sp_tj(Find_Type, Outform_in_Sqlstr)
    End Sub
    Private Function Check_Start_Find_Condition() As Boolean
        ' With both void states unchecked nothing could match, so the search stops. An empty
        ' warehouse also stops it, while "所有仓库" passes and later means no warehouse filter.
        If chkzt_YXDJ.Checked = False And chkzt_ZFDJ.Checked = False Then
            MessageBox.Show("至少需要选择一个作废！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If cmbck.Text = "" Then
            MessageBox.Show("请先选择一个仓库！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function
    Private Sub Find_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        ' These columns are totalled in the sum row, and its caption goes in the 品名 column.
        Dim Sumcol_hjcols() As String = {"报溢数量", "码洋", "实洋"}
        Dim Sumcol_Text As String = "品名"
        Dim Sqlstr_Sp As String = ""
        Dim Cursqlreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim TabName As String  '明细查询数据的来源表名，包括正式单据的明细表还有待审核单的明细表
            TabName = ""
            ' Formal and pending documents share column names, so only the table name changes
            ' between them.
            If optdjtype_zsd.Checked = True Then
                TabName = "[报溢单]"
            Else
                TabName = "[报溢待审核单]"
            End If
            SqlStr = "select 单据编号, 日期, 仓库, 作废"
            ' bkid is qualified with the table name because the joined bookinfo table also has a
            ' bkid column.
            SqlStr = SqlStr & "," & TabName & ".[bkid],[条形码],[品名],[类别],[单位],单价"
            SqlStr = SqlStr & "," & TabName & ".成本单价, 报溢数量, 码洋,实洋,备注,工号,门店名称"
            SqlStr = SqlStr & ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商"

            SqlStr = SqlStr & " from " & TabName
            ' The left join keeps line rows that have no matching bookinfo row, and their product
            ' columns come back empty.
            SqlStr = SqlStr & " left join [bookinfo] on " & TabName & ".[bkid]=[bookinfo].[bkid] "
            ' The range is inclusive of both picker values, each formatted with
            ' OC_format_DateTime.
            SqlStr &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' Partial match on the document number. Single quotes are doubled so the text stays
            ' inside the SQL literal.
            If Txtdjbh.Text <> "" Then SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            If cmbck.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [仓库]='" & Replace(cmbck.Text, "'", "''") & "'"
            End If
            ' An empty store or "所有门店" adds no store condition.
            If (cmbStoreName.Text <> "") And (cmbStoreName.Text <> "所有门店") Then
                SqlStr = SqlStr & " and  门店名称 = '" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If


            ' Both states checked adds no condition, and exactly one checked filters to that
            ' state. Neither checked never gets here because Check_Start_Find_Condition stops it.
            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then
            ElseIf chkzt_YXDJ.Checked Then
                SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
            ElseIf chkzt_ZFDJ.Checked Then
                SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
            End If

            '---------------
            Select Case Find_Type.ToLower()
                Case "sql"
                    If Find_SP_Window_FLag Then
                        Sqlstr_Sp = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Sqlstr_Sp = Outform_in_Sqlstr
            End Select
            ' Bookinfo is joined in this query, so the product condition is applied directly in
            ' WHERE. The other two modes wrap it in a subquery instead.
            If Sqlstr_Sp <> "" Then SqlStr = SqlStr & " and (" & Sqlstr_Sp & ")"
            '---------------
            SqlStr = SqlStr & " order by [单据编号]," & TabName & ".[id] "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' The reader that RunSql returns is closed in Finally whether or not filling succeeds.
            CNmain.RunSql(SqlStr.ToString, Cursqlreader)

            Dt = New DataTable()
            ' The grid is unbound before the helper rebuilds it, so it never shows the old table
            ' during the refill.
            DGV.DataSource = Nothing

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Cursqlreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            ' The layout key depends on the display mode, so each mode keeps its own column
            ' settings.
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            ' Order matters: fill the table, append the sum row, bind the grid, then colour the
            ' void rows. The sum row must exist before binding to appear in the grid.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")

            ' Applied after binding because it works on the grid's columns.
            Check_Qx()
        Catch ex As Exception
            ' Any failure only shows a message. Finally still closes the reader, restores the
            ' cursor and closes the prompt.
            MsgBox("查找报溢单出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return
        Finally
            If Not IsNothing(Cursqlreader) Then Cursqlreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub
    ''' <summary>
    ''' Totals per product. The inner query groups line rows by bkid and sums quantity, 码洋 and 实洋,
    ''' and the outer query joins bookinfo for product details. For example, lines for one bkid with
    ''' quantities 3 and 2 give one row with 5.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_hjcols() As String = {"报溢数量", "码洋", "实洋"}
        Dim Sumcol_Text As String = "品名"
        Dim Sqlstr_Sp As String = ""
        Dim Cursqlreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim TabName, Str1 As String
            TabName = ""
            If optdjtype_zsd.Checked = True Then
                TabName = "[报溢单]"
            Else
                TabName = "[报溢待审核单]"
            End If

            SqlStr = "select bkid,sum(报溢数量) as 报溢数量,sum(码洋) as 码洋,sum(实洋) as 实洋  from " & TabName
            SqlStr &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Txtdjbh.Text <> "" Then SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"

            If cmbck.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [仓库]='" & Replace(cmbck.Text, "'", "''") & "'"
            End If
            If (cmbStoreName.Text <> "") And (cmbStoreName.Text <> "所有门店") Then
                SqlStr = SqlStr & " and  门店名称 = '" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then
            ElseIf chkzt_YXDJ.Checked Then
                SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
            ElseIf chkzt_ZFDJ.Checked Then
                SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
            End If

            '---------------
            Select Case Find_Type.ToLower()
                Case "sql"
                    If Find_SP_Window_FLag Then
                        Sqlstr_Sp = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Sqlstr_Sp = Outform_in_Sqlstr
            End Select
            ' The inner query does not join bookinfo, so product conditions go through a bkid IN
            ' subquery.
            If Sqlstr_Sp <> "" Then SqlStr = SqlStr & " and bkid in ( select bkid from bookinfo where " & Sqlstr_Sp & ")"
            '---------------
            SqlStr = SqlStr & " group by bkid"

            Str1 = ""
            Str1 = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.报溢数量,dj.码洋,dj.实洋,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
            ' The grouped query becomes the derived table dj, so product columns are added after
            ' summing and do not split the groups.
            Str1 = Str1 & " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
            Str1 = Str1 & " order by sp.品名 "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(Str1, Cursqlreader)

            Dt = New DataTable()
            DGV.DataSource = Nothing

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Cursqlreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()

            ' There is no 作废 column in this view, so the sum row gets no extra column arguments
            ' and no void colouring is applied.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找报溢单出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return
        Finally
            If Not IsNothing(Cursqlreader) Then Cursqlreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        ' Passes these column names to Set_DGV_YgQx. It runs after every rebind and after the
        ' layout dialog, so it is applied again each time the grid changes.
        Set_DGV_YgQx(DGV, New String() {"成本单价", "报溢金额", "合计金额"}, New String() {})
    End Sub
    ''' <summary>
    ''' One row per document, built from the header total columns of the same table that holds the
    ''' line rows. DISTINCT folds the line rows of one document into a single row.
    ''' </summary>
    Private Sub Find_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        ' Header totals are summed here, and the sum row's caption goes in the 作废 column.
        Dim Sumcol_hjcols() As String = {"合计数量", "合计码洋", "合计实洋"}
        Dim Sumcol_Text As String = "作废"
        Dim Sqlstr_Sp As String = ""
        Dim Cursqlreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim TabName As String
            TabName = ""
            If optdjtype_zsd.Checked = True Then
                TabName = "[报溢单]"
            Else
                TabName = "[报溢待审核单]"
            End If
            SqlStr = "select distinct 单据编号, 日期, 仓库, 作废"
            SqlStr = SqlStr & " ,合计数量,合计码洋,合计实洋,单据备注,工号,门店名称,机器编号"
            SqlStr = SqlStr & " from " & TabName
            SqlStr &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Txtdjbh.Text <> "" Then SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            If cmbck.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [仓库]='" & Replace(cmbck.Text, "'", "''") & "'"
            End If
            If (cmbStoreName.Text <> "") And (cmbStoreName.Text <> "所有门店") Then
                SqlStr = SqlStr & " and  门店名称 = '" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then
            ElseIf chkzt_YXDJ.Checked Then
                SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
            ElseIf chkzt_ZFDJ.Checked Then
                SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
            End If
            '---------------
            Select Case Find_Type.ToLower()
                Case "sql"
                    If Find_SP_Window_FLag Then
                        Sqlstr_Sp = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Sqlstr_Sp = Outform_in_Sqlstr
            End Select
            ' A document is listed if any of its lines matches the product conditions.
            If Sqlstr_Sp <> "" Then SqlStr = SqlStr & " and [bkid] in (select [bkid] from [bookinfo] where " & Sqlstr_Sp & ")"
            '---------------
            SqlStr = SqlStr & " order by [单据编号]"


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(SqlStr.ToString, Cursqlreader)

            Dt = New DataTable()
            DGV.DataSource = Nothing

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = Cursqlreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找报溢单出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return
        Finally
            If Not IsNothing(Cursqlreader) Then Cursqlreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is handed to the shared helper, which also holds the table it sorts.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        ' The layout dialog opens at the mouse position for the current mode's layout key, and
        ' column permissions are reapplied afterwards.
        Dim DgvMenu As New frmDgvMenu(Me, Me.DGV, Get_Tab_Dgv_Name, Nothing, Nothing)

        DgvMenu.Left = MousePosition.X
        DgvMenu.Top = MousePosition.Y
        DgvMenu.ShowDialog()
        DgvMenu.Dispose()
        Check_Qx()
    End Sub
    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles btnlook.Click
        ' Blocked in the totals view because that query has no 单据编号 column.
        If Check_Btn_Allow() = False Then Return

        Dim djbh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
        Else
            djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
            ' Opens the row's document with the current type, so formal and pending documents open
            ' from their own table.
            Look_YWDJ(Cur_Find_DJ_TYPE, djbh, False, False)
        End If
    End Sub
    Private Sub optdjtype_zsd_CheckedChanged(sender As Object, e As EventArgs) Handles optdjtype_zsd.CheckedChanged
        ' Both type handlers compute the type from optdjtype_zsd. Both fire on a switch, but only
        ' the newly checked one queries, so each switch runs one search. Me.Visible stops searches
        ' while the form is not shown.
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, Mdl_全局变量.YwDj_Type.By_zsd, Mdl_全局变量.YwDj_Type.By_ydd)
        If Me.Visible And optdjtype_zsd.Checked Then Find_sp("sql", "")
    End Sub

    Private Sub optdjtype_ydd_CheckedChanged(sender As Object, e As EventArgs) Handles optdjtype_ydd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, Mdl_全局变量.YwDj_Type.By_zsd, Mdl_全局变量.YwDj_Type.By_ydd)
        If Me.Visible And optdjtype_ydd.Checked Then Find_sp("sql", "")
    End Sub
    Private Sub Optdispmode_dj_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_dj.CheckedChanged
        ' Same pattern for the display modes: only the newly checked option runs the search.
        If Me.Visible And Optdispmode_dj.Checked Then Find_sp("sql", "")
    End Sub
    Private Sub Optdispmode_mx_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible And Optdispmode_mx.Checked Then Find_sp("sql", "")
    End Sub
    Private Sub Optdispmode_tj_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible And Optdispmode_tj.Checked Then Find_sp("sql", "")
    End Sub
    Private Sub btndelydd_Click(sender As Object, e As EventArgs) Handles btndelydd.Click
        If Check_Btn_Allow() = False Then Return

        If MsgBox("您确认要删除这些选中的单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
        Dim Ary_Djbh() As String = {}
        ' Collects 单据编号 from the selected rows into Ary_Djbh. False means nothing was selected.
        If Select_Dgv_Rows(DGV, "单据编号", Ary_Djbh, False, False, True, False) = False Then
            MsgBox("您还没有选中单据，请点击表格进行选择")
        Else
            ' Deletes as pending documents. The grid is renumbered, and then the search runs again
            ' to reload from the database.
            Del_YWDJ(Mdl_全局变量.YwDj_Type.By_ydd, Ary_Djbh, True, "", True)
            CLass_Dgv.OC_Dgv_XH_rewrite()
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
            Me.Find_sp("sql", "")
        End If
    End Sub

    Private Sub btndj_cxzf_Click(sender As Object, e As EventArgs) Handles btndj_cxzf.Click
        If Check_Btn_Allow() = False Then Return
        If Ret_djbh() = False Then Return
        ' The picked document's date must pass Check_JZ_Date before it can be unvoided.
        If Check_JZ_Date(Select_rq(0)) = False Then Return

        Dim Frm As frmkcby = New frmkcby(True)
        If Frm Is Nothing OrElse Frm.IsDisposed Then Return
        ' A hidden frmkcby instance carries out the unvoid. The grid is refreshed only when it
        ' reports success.
        If Frm.Dj_CXZF(Select_djbh(0)) Then Me.Find_sp("sql", "")
        Frm.Dispose()
    End Sub

    Private Sub btndj_zf_Click(sender As Object, e As EventArgs) Handles btndj_zf.Click
        If Check_Btn_Allow() = False Then Return
        If Ret_djbh() = False Then Return
        If Check_JZ_Date(Select_rq(0)) = False Then Return

        Dim Frm As frmkcby = New frmkcby(True)
        If Frm Is Nothing OrElse Frm.IsDisposed Then Return
        ' Same flow as unvoid, but it calls Dj_ZF to void the document.
        If Frm.Dj_ZF(Select_djbh(0)) Then Me.Find_sp("sql", "")
        Frm.Dispose()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        ' Builds the layout key as the form name, grid name and a mode suffix. It returns "" when
        ' no mode is checked.
        If Optdispmode_dj.Checked = True Then

            Return Me.Name & "." & Me.DGV.Name & ".单据"
        ElseIf Optdispmode_mx.Checked = True Then

            Return Me.Name & "." & Me.DGV.Name & ".明细"
        ElseIf Optdispmode_tj.Checked = True Then

            Return Me.Name & "." & Me.DGV.Name & ".汇总"
        End If
        Return ""
    End Function
    Private Function Check_Btn_Allow() As Boolean
        ' The totals view has no document rows, so every document action is refused there.
        If Optdispmode_tj.Checked = True Then
            MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        End If
        Return True
    End Function

    Private Sub btnprn_mult_Click(sender As Object, e As EventArgs) Handles btnprn_mult.Click
        Dim frm As New Frmprndj_mult()
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub btnchgbz_Click(sender As Object, e As EventArgs) Handles btnchgbz.Click
        If Check_Btn_Allow() = False Then Return
        If Ret_djbh() = False Then Return
        If Check_JZ_Date(Select_rq(0)) = False Then Return
        Dim Frm As New frminput_chg_bz
        ' If the note cannot be loaded, the dialog is disposed and nothing is shown. The search
        ' reruns only when the dialog returns OK.
        If Frm.Load_dj_bz(Select_djbh(0), Cur_Find_DJ_TYPE) = False Then Frm.Dispose() : Return
        If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Find_sp("sql", "")
        End If
        Frm.Dispose()
    End Sub

    Private Sub BtnDjsh_Click(sender As Object, e As EventArgs) Handles BtnDjsh.Click
        If Check_Btn_Allow() = False Then Return

        Dim Ary_Djbh() As String = {}
        ' The selected pending numbers go to Frmdjsh with the formal type, and the search reruns
        ' when it returns OK.
        If Select_Dgv_Rows(DGV, "单据编号", Ary_Djbh, False, False, True, False) Then
            Dim Frm = New Frmdjsh(Mdl_全局变量.YwDj_Type.By_zsd, Ary_Djbh)

            If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then Me.Find_sp("sql", "")
            Frm.Dispose()
        Else
            MsgBox("您还没有选中单据，请点击表格选择单据")
        End If
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' The right-click handler receives the current type so that its actions target the
            ' right table.
            proc_dgv_mouse_right(sender, e, MousePosition, Me.Cur_Find_DJ_TYPE)

        End If
    End Sub

End Class
