' Searches the [调拨单] and [调拨待审核单] tables, picked by optdjtype_zsd, and shows the results in DGV in
' one of three modes: one row per document, one row per line, or totals per bkid. Each search goes
' through Find_sp, which checks the filters and calls one query builder for the checked mode. Each
' builder writes the shared SqlStr, runs it on CNmain and passes the reader to the one CLass_Dgv
' instance to fill Dt and the grid. The action buttons use the current row or the selected rows,
' then search again so the grid shows the change. Set_Window_Work_State("单选") turns the form into
' a picker that hands back Select_djbh through DialogResult OK. Under Option Compare Text, string
' comparisons here such as Work_State_str = "单选" ignore case.
Option Compare Text

Public Class frmkcdb_find
    ''' <summary>
    ''' The one grid helper used by all three query builders, by the column header sort and by row
    ''' renumbering after a delete; each builder sets all its T_ properties again, so it always
    ''' follows the last query run.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV

    ''' <summary>
    ''' Holds the SQL built most recently. Each builder starts it from scratch; in detail mode it
    ''' ends as the outer query, and in totals mode it keeps the grouped inner query.
    ''' </summary>
    Private SqlStr As String '用于储存SQL语句

    ''' <summary>
    ''' Replaced by a new DataTable before each query and handed to CLass_Dgv, so rows from an
    ''' earlier search are never kept.
    ''' </summary>
    Private Dt As New DataTable

    Private Item_Type As String = "商品"

    ''' <summary>
    ''' Picker result, read by the caller after DialogResult OK. Ret_djbh resets it to a single
    ''' empty entry first, so a failed pick leaves "" rather than an older number.
    ''' </summary>
    Public Select_djbh() As String
    ''' <summary>
    ''' Date of the picked row, filled with Select_djbh; the void, cancel-void and change-note
    ''' actions pass it to Check_JZ_Date.
    ''' </summary>
    Private Select_rq() As Date
    Private _Cur_Find_DJ_TYPE As String

    ''' <summary>
    ''' Empty for normal browsing; only Set_Window_Work_State changes it, and the value "单选" makes
    ''' the Cur_Find_DJ_TYPE setter hide the action buttons.
    ''' </summary>
    Private Work_State_str As String = ""

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)

        ' Without the view permission the form closes itself right after InitializeComponent, and
        ' the icon is already set at that point.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("调拨单_查看单据", True, "") Then
            Me.Close()
            Exit Sub
        End If

    End Sub 'New

    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Sets the flag to its own value just to run the property setter, so the button text,
        ' filter panel visibility and Pan_find height match the flag once the form is laid out.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub

    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' When True, the product filter panel is shown, and searches of type "sql" add its condition;
    ''' when False, that condition is ignored even if the panel has entries.
    ''' </summary>
    Private Find_SP_Window_FLag As Boolean = False
    ''' <summary>
    ''' Always set through this property, not the field, so that each change also updates the
    ''' layout.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal _Find_SP_Window_FLag As Boolean)
            Find_SP_Window_FLag = _Find_SP_Window_FLag
            Find_SP_Windows_Disp()
        End Set
    End Property

    ''' <summary>
    ''' While the product filter is shown, this keeps Pan_find tall enough to show all of it when it changes size.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        If Find_SP_Window_FLag Then Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    ''' <summary>
    ''' Collapsed, Pan_find takes the height of Pandj. Expanded, it reaches the bottom of the filter
    ''' control; for example Top 80 and Height 120 give a height of 200.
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
    ''' The setter runs on each assignment (at load, in Set_Window_Work_State and on the document
    ''' type radios). It chooses buttons by document type and by permission. Formal documents get
    ''' void and cancel-void, while pending documents get delete and approve.
    ''' </summary>
    Public Property Cur_Find_DJ_TYPE() As String
        '正式单，待审核单，
        Get
            Return _Cur_Find_DJ_TYPE
        End Get
        Set(ByVal _Type As String)
            _Cur_Find_DJ_TYPE = _Type

            If _Cur_Find_DJ_TYPE = YwDj_Type.Db_zsd Then
                Me.btndelydd.Visible = False
                Me.BtnDjsh.Visible = False

                btndj_cxzf.Visible = True
                btndj_zf.Visible = True

                ' Void and cancel-void are both enabled by the same permission.
                btndj_cxzf.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("调拨单_正式单_作废", False, "")
                btndj_zf.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("调拨单_正式单_作废", False, "")
                btnchgbz.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("调拨单_正式单_修改备注", False, "")

            Else
                Me.btndelydd.Visible = True
                Me.BtnDjsh.Visible = True
                Me.BtnDjsh.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("调拨单_存为正式单", False, "")
                btndelydd.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("调拨单_待审核单_删除", False, "")

                btndj_cxzf.Visible = False
                btndj_zf.Visible = False

                btnchgbz.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("调拨单_待审核单_更改", False, "")
            End If

            ' Runs after the type branch, so in picker mode these buttons stay hidden whatever the
            ' type branch set.
            If Work_State_str = "单选" Then
                Me.btnlook.Visible = False
                Me.btndelydd.Visible = False
                Me.btndj_cxzf.Visible = False
                Me.btndj_zf.Visible = False
                Me.btnchgbz.Visible = False

            End If


        End Set
    End Property
    ''' <summary>
    ''' Must be called before the form is shown to get picker behaviour. The mode is stored before
    ''' Cur_Find_DJ_TYPE is assigned so that the setter already sees it. Always returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str
        Select Case _Work_State_str
            Case "单选"
                Me.BtnSelect_djbh.Visible = True
                ' Full-row selection makes CurrentRow mark a whole document row, which is what
                ' Ret_djbh reads.
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Case Else
                Me.BtnSelect_djbh.Visible = False
        End Select

        Me.Cur_Find_DJ_TYPE = YwDj_Type.Db_zsd

        Return True
    End Function
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' No query runs during load. The first search comes from the Find button, or from a radio
        ' change once the form is visible.
        Me.Cur_Find_DJ_TYPE = YwDj_Type.Db_zsd

        ' The start and end of the default date range come from shared helpers, so this form opens
        ' on the same period as the other report search forms.
        DTPrq1.Value = MyProg.Mdl_公共子程序.Get_ReportFind_Start_Date()
        DTPrq2.Value = MyProg.Mdl_公共子程序.Get_ReportFind_End_Date()

        Mdl_填充.Fill_Ck(cmbck, YwDj_Type.Db_zsd, True, True, True)

        Uc_kh1.Fill_Val(False, Txtdjbh)

        MyProg.Mdl_公共子程序.Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Mdl_填充.Fill_StoreName(cmbStoreName, True, True, True)

    End Sub

    ''' <summary>
    ''' Handles both the button and a grid double-click. In picker mode the current row is returned
    ''' and the dialog closes with OK. Otherwise the document is opened the same way as the view
    ''' button.
    ''' </summary>
    Private Sub BtnSelect_djbh_Click(sender As Object, e As EventArgs) Handles BtnSelect_djbh.Click, DGV.DoubleClick
        If Not Check_Btn_Allow() Then Exit Sub

        If BtnSelect_djbh.Visible = True Then
            If Ret_djbh() Then Me.DialogResult = Windows.Forms.DialogResult.OK
            Exit Sub
        End If

        btnlook_Click(DGV, e)

    End Sub

    Private Sub DGV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter only acts in picker mode; in browsing mode it does nothing here.
            If Me.BtnSelect_djbh.Visible = True Then
                If Not Check_Btn_Allow() Then Exit Sub
                If Ret_djbh() Then Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads 单据编号 and 日期 from the current row. A row whose 日期 cell is not a date is rejected
    ''' without a message, and a row with an empty number is rejected with one.
    ''' </summary>
    Private Function Ret_djbh() As Boolean
        ReDim Select_djbh(0)
        Select_djbh(0) = ""

        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        ' IsDate is False for an empty or DBNull cell, so such rows end here.
        If Not IsDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value) Then Return False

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

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        ' The print dialog gets the grid, the layout key of the current mode and the date range as
        ' header text.
        Dim frmprndgv1 As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "调拨单", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)

        If frmprndgv1 Is Nothing OrElse frmprndgv1.IsDisposed Then Exit Sub
        frmprndgv1.ShowDialog()
        frmprndgv1.Dispose()
    End Sub

    Private Sub BtnFind_Click(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Find_sp("sql")
    End Sub
    ''' <summary>
    ''' Public entry point for every search. Find_Type "sql" takes the product condition from the
    ''' filter panel when it is shown. "outform_in_sqlstr" takes the caller's condition instead and
    ''' ignores the panel. Any other value adds no product condition. The comparison is made on the
    ''' lowercased value.
    ''' </summary>
    Public Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        If Not Check_Start_Find_Condition() Then Exit Sub

        ' The display-mode radios exclude each other, so normally exactly one builder runs.
        If Optdispmode_dj.Checked = True Then
            Find_sp_hz(Find_Type, Outform_in_Sqlstr)
        End If

        If Optdispmode_mx.Checked = True Then
            Find_sp_mx(Find_Type, Outform_in_Sqlstr)
        End If

        If Optdispmode_tj.Checked = True Then
            Find_sp_tj(Find_Type, Outform_in_Sqlstr)
        End If

    End Sub

    ''' <summary>
    ''' Needs at least one status box, a warehouse text and at least one direction box. Checking
    ''' both boxes of a pair means that pair adds no condition to the query.
    ''' </summary>
    Private Function Check_Start_Find_Condition() As Boolean
        If chkzt_YXDJ.Checked = False And chkzt_ZFDJ.Checked = False Then
            MessageBox.Show("至少需要选择一个作废！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If cmbck.Text = "" Then
            MessageBox.Show("请先选择一个仓库！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If chkdbfx_dc.Checked = False And chkdbfx_dr.Checked = False Then
            MessageBox.Show("至少需要选择一个调出方向！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Detail mode builds an inner query that joins the document table to bookinfo on bkid and
    ''' applies all filters. It then wraps that query as djmx and left-joins 客户信息 to turn 客户编号 into
    ''' the customer name, keeping one row per document line.
    ''' </summary>
    Private Sub Find_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_text_mx As String = "品名"
        Dim Sumcol_hjcols_Text_mx() As String = {"调拨数量", "码洋", "实洋"}
        Dim Sqlwhere_str As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim Sqlstr_tmp As String = "", TabName As String
        Me.Cursor = Cursors.WaitCursor


        Try
            TabName = ""
            If optdjtype_zsd.Checked Then
                TabName = "[调拨单]"
            Else
                TabName = "[调拨待审核单]"
            End If


            SqlStr = "select " & TabName & ".id,单据编号,客户编号,调拨方向, 日期, 仓库, 作废"
            SqlStr = SqlStr & "," & TabName & ".[bkid],[条形码],[品名],[类别],[单位],[单价]"

            SqlStr = SqlStr & "," & TabName & ".成本单价, 调拨数量, 码洋,实洋,备注,工号,门店名称"
            SqlStr = SqlStr & ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商"

            SqlStr = SqlStr & " from " & TabName
            ''通过bkid连接
            SqlStr = SqlStr & " left join [bookinfo] on " & TabName & ".[bkid]=[bookinfo].[bkid] "
            ' Both ends come from the date pickers formatted with OC_format_DateTime, and between
            ' includes both ends.
            SqlStr = String.Concat(Me.SqlStr, " where [日期] between ###", DTPrq1.Value.ToString(OC_format_DateTime), "### and ###", DTPrq2.Value.ToString(OC_format_DateTime), "###")

            If Txtdjbh.Text <> "" Then
                ' Matches any document number that contains the typed text; single quotes are
                ' doubled so a quote in the input stays literal.
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            End If

            ' "所有仓库" means no warehouse condition.
            If cmbck.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [仓库]='" & Replace(cmbck.Text, "'", "''") & "'"
            End If

            ' This mode filters by customer code, because the customer name only appears in the
            ' outer join.
            If Uc_kh1.GetBh <> "" Then
                SqlStr = SqlStr & " and [客户编号]='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            End If

            ' An empty store or "所有门店" means no store condition.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and  门店名称 = '" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            ' Both directions checked adds nothing. Exactly one checked adds that direction.
            ' Neither checked never gets here because Check_Start_Find_Condition refuses it.
            If chkdbfx_dc.Checked And chkdbfx_dr.Checked Then
            Else
                If chkdbfx_dc.Checked Then
                    SqlStr = SqlStr & " and [调拨方向]='调出'"
                End If
                If chkdbfx_dr.Checked Then
                    SqlStr = SqlStr & " and [调拨方向]='调入'"
                End If
            End If

            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then
                '都选的话，相当于都不选
            Else
                If chkzt_YXDJ.Checked Then
                    SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
                End If
                If chkzt_ZFDJ.Checked Then
                    SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
                End If
            End If

            '中间数据
            '查询工作表
            Select Case Find_Type.ToLower
                Case "sql" 'Sql查询
                    If Me.Find_SP_Window_FLag Then
                        ' The panel builds its condition with the current store and warehouse
                        ' texts.
                        Sqlwhere_str = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Sqlwhere_str = Outform_in_Sqlstr
                Case Else

            End Select
            ' The parentheses keep any OR inside the product condition from escaping the AND
            ' chain. Here it can refer to bookinfo columns directly because bookinfo is already
            ' joined.
            If Sqlwhere_str <> "" Then
                SqlStr = SqlStr & " and (" & Sqlwhere_str & ")"
            End If

            SqlStr = SqlStr & " order by [单据编号]," & TabName & ".[id] "
            Sqlstr_tmp = SqlStr
            ' The outer select uses the aliases from the inner query, such as 微商城分类 and 供应商, which
            ' are renamed from 其它属性1 and 其它属性2.
            SqlStr = "select 单据编号,kh.客户,调拨方向, 日期, 仓库, 作废"
            SqlStr = SqlStr & ",[bkid],[条形码],[品名],djmx.[类别],[单位],单价 "
            SqlStr = SqlStr & ",成本单价, 调拨数量, 码洋,实洋,djmx.备注,工号,djmx.门店名称"
            SqlStr = SqlStr & ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,微商城分类,供应商"
            SqlStr = SqlStr & " from (" & Sqlstr_tmp & ") as  djmx "
            SqlStr = SqlStr & " left join [客户信息] as kh on djmx.[客户编号]=kh.[客户编号] "
            SqlStr = SqlStr & " order by djmx.单据编号,djmx.id "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable
            DGV.DataSource = Nothing '加这个，是为了能删除未绑定的表格中的行[标记删除的行]
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader

            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_text_mx
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols_Text_mx

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            ' The order matters: fill Dt from the reader, add the sum row, bind to DGV, colour the
            ' void rows and only then apply column rights to the newly bound columns.
            CLass_Dgv.OC_SQLreader_fill_DT()

            CLass_Dgv.OC_DT_Add_SumRow({"作废"}, {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            Check_Qx()

        Catch ex As Exception
            ' On any error a message is shown and the method returns, but the Finally block still
            ' closes the reader, restores the cursor and closes the progress prompt.
            MsgBox("查找调拨单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' Totals mode sums 调拨数量, 码洋 and 实洋 per bkid over the filtered documents, then joins bookinfo
    ''' for product details, ordered by 品名. For example, bkid 7 on two documents with quantities 3
    ''' and 5 gives one row of 8. The rows carry no document number, which is why Check_Btn_Allow
    ''' blocks the row actions in this mode.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_text_mx As String = "品名"
        Dim Sumcol_hjcols_Text_mx() As String = {"调拨数量", "码洋", "实洋"}
        Dim Sqlwhere_str As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim Sqlstr_tmp As String = "", TabName As String
        Me.Cursor = Cursors.WaitCursor

        Try
            TabName = ""
            If optdjtype_zsd.Checked Then
                TabName = "[调拨单]"
            Else
                TabName = "[调拨待审核单]"
            End If
            SqlStr = "select bkid,sum(调拨数量) as 调拨数量,sum(码洋) as 码洋,sum(实洋) as 实洋  from " & TabName

            SqlStr = String.Concat(Me.SqlStr, " where [日期] between ###", DTPrq1.Value.ToString(OC_format_DateTime), "### and ###", DTPrq2.Value.ToString(OC_format_DateTime), "###")

            If Txtdjbh.Text <> "" Then
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            End If

            If cmbck.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [仓库]='" & Replace(cmbck.Text, "'", "''") & "'"
            End If

            If Uc_kh1.GetBh <> "" Then
                SqlStr = SqlStr & " and [客户编号]='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and  门店名称 = '" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If chkdbfx_dc.Checked And chkdbfx_dr.Checked Then
            Else
                If chkdbfx_dc.Checked Then
                    SqlStr = SqlStr & " and [调拨方向]='调出'"
                End If
                If chkdbfx_dr.Checked Then
                    SqlStr = SqlStr & " and [调拨方向]='调入'"
                End If
            End If
            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then
                '都选的话，相当于都不选
            Else
                If chkzt_YXDJ.Checked Then
                    SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
                End If
                If chkzt_ZFDJ.Checked Then
                    SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
                End If
            End If

            Select Case Find_Type.ToLower
                Case "sql" 'Sql查询
                    If Find_SP_Window_FLag Then

                        Sqlwhere_str = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Sqlwhere_str = Outform_in_Sqlstr
                Case Else
            End Select
            If Sqlwhere_str <> "" Then
                ' The grouped query does not join bookinfo, so the product condition is applied as
                ' a bkid subquery against bookinfo.
                SqlStr = SqlStr & " and bkid in ( select bkid from bookinfo where " & Sqlwhere_str & ")"
            End If
            ' Grouping comes after every WHERE condition, so the totals only cover rows that pass
            ' all the filters.
            SqlStr = SqlStr & " group by bkid"

            Sqlstr_tmp = ""
            Sqlstr_tmp = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.调拨数量,dj.码洋,dj.实洋,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
            Sqlstr_tmp = Sqlstr_tmp & " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
            Sqlstr_tmp = Sqlstr_tmp & " order by sp.品名 "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Sqlstr_tmp, SQLreader)

            Dt = New DataTable
            DGV.DataSource = Nothing '加这个，是为了能删除未绑定的表格中的行[标记删除的行]
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader

            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_text_mx
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols_Text_mx

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找调拨单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub
    ''' <summary>
    ''' Passes the cost price, 实洋 and 合计实洋 columns to the shared permission helper. It runs after
    ''' each query and after the column settings dialog, so both newly bound and rearranged columns
    ''' follow the same rule.
    ''' </summary>
    Private Sub Check_Qx()


        MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, New String() {"成本单价", "实洋", "合计实洋"}, New String() {})
    End Sub
    ''' <summary>
    ''' Document mode reads the same table that detail mode reads per line. DISTINCT over the
    ''' document-level columns therefore folds each document's lines into one row, as long as those
    ''' columns are equal across its lines. Here Sqlstr_tmp holds only the table name.
    ''' </summary>
    Private Sub Find_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Sumcol_text As String = "作废"
        Dim Sumcol_hjcols_Text() As String = {"合计数量", "合计码洋", "合计实洋"}
        Dim Sqlwhere_str As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing, Sqlstr_tmp As String = ""
        Me.Cursor = Cursors.WaitCursor

        Try
            Sqlstr_tmp = ""
            If optdjtype_zsd.Checked Then
                Sqlstr_tmp = "[调拨单]"
            Else
                Sqlstr_tmp = "[调拨待审核单]"
            End If

            SqlStr = "select distinct 单据编号,客户,调拨方向, 日期, 仓库, 作废"
            SqlStr = SqlStr & " ,合计数量,合计码洋,合计实洋,单据备注,工号,zb.门店名称,机器编号"
            SqlStr = SqlStr & " from " & Sqlstr_tmp & " as zb left join 客户信息 as kh  on zb.客户编号=kh.客户编号 "

            SqlStr = String.Concat(Me.SqlStr, " where [日期] between ###", DTPrq1.Value.ToString(OC_format_DateTime), "### and ###", DTPrq2.Value.ToString(OC_format_DateTime), "###")

            If Txtdjbh.Text <> "" Then
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            End If

            If cmbck.Text <> "所有仓库" Then
                SqlStr = SqlStr & " and [仓库]='" & Replace(cmbck.Text, "'", "''") & "'"
            End If

            '根据客户查询
            If Uc_kh1.Getmc <> "" Then
                ' Unlike the other two modes, this filters by customer name, which is available
                ' directly through the join to 客户信息.
                SqlStr = SqlStr & " and [客户]='" & Replace(Uc_kh1.Getmc, "'", "''") & "'"
            End If

            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                SqlStr = SqlStr & " and  zb.门店名称 = '" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If

            If chkdbfx_dc.Checked And chkdbfx_dr.Checked Then
            Else
                If chkdbfx_dc.Checked Then
                    SqlStr = SqlStr & " and [调拨方向]='调出'"
                End If
                If chkdbfx_dr.Checked Then
                    SqlStr = SqlStr & " and [调拨方向]='调入'"
                End If
            End If

            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then
                '都选的话，相当于都不选
            Else
                If chkzt_YXDJ.Checked Then
                    SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
                End If
                If chkzt_ZFDJ.Checked Then
                    SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
                End If
            End If

            '中间数据
            Select Case Find_Type.ToLower
                Case "sql" 'Sql查询
                    If Find_SP_Window_FLag Then
                        Sqlwhere_str = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    Sqlwhere_str = Outform_in_Sqlstr
                Case Else
            End Select
            If Sqlwhere_str <> "" Then
                ' A document is kept if any of its lines has a bkid that matches the product
                ' condition.
                SqlStr = SqlStr & " and [bkid] in (select [bkid] from [bookinfo] where " & Sqlwhere_str & ")"
            End If

            SqlStr = SqlStr & " order by [单据编号]"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            Dt = New DataTable
            DGV.DataSource = Nothing '加这个，是为了能删除未绑定的表格中的行[标记删除的行]
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader

            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols_Text

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow({"作废"}, {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找调拨单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting goes to CLass_Dgv by column index and applies to whatever the last query bound.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        ' The settings dialog opens at the mouse position and uses the layout key of the current
        ' mode.
        Dim frm As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        frm.Left = Control.MousePosition.X
        frm.Top = Control.MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
        Check_Qx()
    End Sub

    Private Sub btnlook_Click(sender As System.Object, e As System.EventArgs) Handles btnlook.Click
        Dim Modify_ID As String = ""
        If Not Check_Btn_Allow() Then Exit Sub

        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            Modify_ID = DGV.CurrentRow.Cells("单据编号").Value.ToString
            ' Opens the document as the current type, so a pending document and a formal one with
            ' the same number are told apart.
            Mdl_单据打开_删除.Look_YWDJ(_Cur_Find_DJ_TYPE, Modify_ID, False, False)
        End If

    End Sub

    ''' <summary>
    ''' Switching the type radios fires both handlers, and each recomputes the type from
    ''' optdjtype_zsd. Only the radio that became checked runs a search, so a switch causes one
    ''' query. While the form is not yet visible no search runs.
    ''' </summary>
    Private Sub optdjtype_zsd_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optdjtype_zsd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, YwDj_Type.Db_zsd, YwDj_Type.Db_ydd)
        If Me.Visible = True Then
            If optdjtype_zsd.Checked Then
                Find_sp("sql")
            End If
        End If

    End Sub

    Private Sub optdjtype_ydd_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optdjtype_ydd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, YwDj_Type.Db_zsd, YwDj_Type.Db_ydd)
        If Me.Visible = True Then
            If optdjtype_ydd.Checked Then
                Find_sp("sql")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the display modes: only the radio that became checked searches again, and
    ''' only once the form is visible.
    ''' </summary>
    Private Sub Optdispmode_dj_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Optdispmode_dj.CheckedChanged
        If Me.Visible = True Then
            If Optdispmode_dj.Checked Then
                Find_sp("sql")
            End If
        End If
    End Sub

    Private Sub Optdispmode_mx_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True Then
            If Optdispmode_mx.Checked Then
                Find_sp("sql")
            End If
        End If
    End Sub

    Private Sub Optdispmode_tj_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = True Then
            If Optdispmode_tj.Checked Then
                Find_sp("sql")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirmation is asked before the selection is read. The delete always uses the pending type;
    ''' the button is only visible for that type. The grid is renumbered and then searched again.
    ''' </summary>
    Private Sub btndelydd_Click(sender As System.Object, e As System.EventArgs) Handles btndelydd.Click
        If Not Check_Btn_Allow() Then Exit Sub

        If MsgBox("您确认要删除这些选中的单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Ret_djcols As String() = New String() {}

        ' Collects the 单据编号 of the selected rows into Ret_djcols and returns False when nothing is
        ' selected.
        If MyProg.Mdl_公共子程序.Select_Dgv_Rows(DGV, "单据编号", Ret_djcols, False, False, True, False) = True Then
            Mdl_单据打开_删除.Del_YWDJ(YwDj_Type.Db_ydd, Ret_djcols, True, "", True)
            CLass_Dgv.OC_Dgv_XH_rewrite()
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
            Find_sp("sql")
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
        End If
    End Sub


    ''' <summary>
    ''' Cancel-void needs a picked row whose date passes the closing-date check. A hidden frmkcdb
    ''' does the work, the grid refreshes only when Dj_CXZF returns True, and the form is disposed
    ''' on both paths.
    ''' </summary>
    Private Sub btndj_cxzf_Click(sender As System.Object, e As System.EventArgs) Handles btndj_cxzf.Click
        If Not Check_Btn_Allow() Then Exit Sub

        If Not Ret_djbh() Then Exit Sub
        If Not MyProg.Mdl_公共子程序.Check_JZ_Date(Select_rq(0)) Then Exit Sub

        Dim frm As New frmkcdb(True)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        If Not frm.Dj_CXZF(Select_djbh(0)) = True Then frm.Dispose() : Exit Sub
        Find_sp("sql")
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Void follows the same steps as cancel-void but calls Dj_ZF.
    ''' </summary>
    Private Sub btndj_zf_Click(sender As System.Object, e As System.EventArgs) Handles btndj_zf.Click
        If Not Check_Btn_Allow() Then Exit Sub

        If Not Ret_djbh() Then Exit Sub
        If Not MyProg.Mdl_公共子程序.Check_JZ_Date(Select_rq(0)) Then Exit Sub

        Dim frm As New frmkcdb(True)
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        If Not frm.Dj_ZF(Select_djbh(0)) = True Then frm.Dispose() : Exit Sub
        Find_sp("sql")
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a layout key per display mode, e.g. a form named frmkcdb_find in detail mode gives
    ''' "frmkcdb_find.DGV.明细", so the three modes get distinct keys. It returns "" when no mode is
    ''' checked.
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
    ''' Guards every action that needs a document number, since totals mode has none.
    ''' </summary>
    Private Function Check_Btn_Allow() As Boolean
        If Optdispmode_tj.Checked Then
            '商品汇总状态，不可以执行删除、查看。。。等操作。。。
            MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        Else
            Return True

        End If
    End Function

    Private Sub btnprn_mult_Click(sender As System.Object, e As System.EventArgs) Handles btnprn_mult.Click
        ' The multi-document print dialog takes nothing from this grid.
        Dim Frm As New Frmprndj_mult
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' Needs a picked row that passes the closing-date check. The note editor is loaded with the
    ''' number and the current type and disposed if loading fails; the grid refreshes only when the
    ''' editor returns OK.
    ''' </summary>
    Private Sub btnchgbz_Click(sender As System.Object, e As System.EventArgs) Handles btnchgbz.Click
        If Not Check_Btn_Allow() Then Exit Sub

        If Not Ret_djbh() Then Exit Sub
        If Not MyProg.Mdl_公共子程序.Check_JZ_Date(Select_rq(0)) Then Exit Sub

        Dim frm As New frminput_chg_bz
        If Not frm.Load_dj_bz(Select_djbh(0), Cur_Find_DJ_TYPE) Then frm.Dispose() : Exit Sub

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Find_sp("sql")
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The selected document numbers go to the approval dialog with the formal type as target, and
    ''' the grid refreshes only when the dialog returns OK.
    ''' </summary>
    Private Sub BtnDjsh_Click(sender As System.Object, e As System.EventArgs) Handles BtnDjsh.Click
        If Not Check_Btn_Allow() Then Exit Sub

        Dim Sel_djcols As String() = {}
        If MyProg.Mdl_公共子程序.Select_Dgv_Rows(DGV, "单据编号", Sel_djcols, False, False, True, False) = True Then
            Dim Wind As New Frmdjsh(YwDj_Type.Db_zsd, Sel_djcols)
            If Wind.ShowDialog = Windows.Forms.DialogResult.OK Then
                Find_sp("sql")
            End If
            Wind.Dispose()
        Else
            MsgBox("您还没有选中单据，请点击表格选择单据")
        End If
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-clicks go to a shared handler along with the mouse position and the current
            ' document type.
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, (MousePosition), Cur_Find_DJ_TYPE)
        End If
    End Sub

End Class
