' Searches the [报损单] table or the [报损待审核单] table and shows the result in DGV, and offers actions
' on the selected documents. The filters are the date pickers, the warehouse and store combos, the
' document-number text, the two status boxes and an optional product filter control. Find_sp
' checks these filters and then runs the query builder for the checked display mode: per document,
' per line or per item. Each builder hands its reader to CLass_Dgv, which fills a new DataTable,
' adds a sum row and binds it to DGV. Cur_Find_DJ_TYPE tracks which table is searched and decides
' which action buttons are shown and enabled. In the "单选" work state the form acts as a picker: it
' returns Select_djbh and closes with DialogResult OK. Option Compare Text makes string
' comparisons such as the "所有仓库" test case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmkcbs_Find
    ''' <summary>
    ''' One helper serves every search and every header-sort click, so it always holds the reader,
    ''' table and grid of the most recent search.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private SqlStr As String
    ''' <summary>
    ''' Replaced by a new DataTable on every search, so rows from an earlier mode never mix with new
    ''' ones.
    ''' </summary>
    Private Dt As New System.Data.DataTable
    Private Item_Type As String = "商品"
    ''' <summary>
    ''' Picker result that the caller reads after DialogResult OK. Ret_djbh refills it as a
    ''' one-element array.
    ''' </summary>
    Public Select_djbh() As String
    ''' <summary>
    ''' Date of the row picked by Ret_djbh. The void, undo-void and note actions check it with
    ''' Check_JZ_Date before doing anything.
    ''' </summary>
    Private Select_rq() As DateTime
    Private _Cur_Find_DJ_TYPE As String
    ''' <summary>
    ''' Empty by default. Set_Window_Work_State sets it, and the value "单选" turns on picker
    ''' behaviour.
    ''' </summary>
    Private Work_State_str As String = ""
    ''' <summary>
    ''' Decides whether the product filter panel is shown. It also decides whether the "sql" search
    ''' path adds that panel's condition, so a hidden filter never narrows a search.
    ''' </summary>
    Private Find_SP_Window_FLag As Boolean = False

    Public Sub New()


        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

        SetIcon(Me)
        ' Without the view right the form closes itself during construction and skips all further
        ' setup.
        If OC_Check_Ygqx("库存报损_查看单据", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Writing the flag back through the property runs Find_SP_Windows_Disp, so the button text,
    ''' panel visibility and height match the starting value once the form is on screen.
    ''' </summary>
    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' Each click inverts the flag. The setter then re-lays out the panel.
    ''' </summary>
    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Me.Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' The setter re-runs the layout on every write, even when the value is unchanged.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(value As Boolean)
            Find_SP_Window_FLag = value
            Find_SP_Windows_Disp()
        End Set
    End Property
    ''' <summary>
    ''' The panel follows the filter control's height whenever that control resizes while it is shown.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        If Find_SP_Window_FLag = True Then
            Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
        End If
    End Sub
    ''' <summary>
    ''' When hidden, Pan_find shrinks to Pandj's height. When shown, it grows to the filter
    ''' control's bottom edge: with Top 40 and Height 120 the panel becomes 160 high.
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
    ''' Setting the type swaps the button set. The formal type shows void and undo-void and hides
    ''' delete and approve. Any other type does the reverse. Each Enabled flag comes from
    ''' OC_Check_Ygqx for a named right.
    ''' </summary>
    Public Property Cur_Find_DJ_TYPE() As String
        Get
            Return _Cur_Find_DJ_TYPE
        End Get
        Set(ByVal Value As String)
            _Cur_Find_DJ_TYPE = Value
            If _Cur_Find_DJ_TYPE = YwDj_Type.Bs_zsd Then
                btndelydd.Visible = False
                BtnDjsh.Visible = False
                btndj_cxzf.Visible = True
                btndj_zf.Visible = True
                btndj_cxzf.Enabled = OC_Check_Ygqx("库存报损_正式单_作废", False, "")
                btndj_zf.Enabled = OC_Check_Ygqx("库存报损_正式单_作废", False, "")
                btnchgbz.Enabled = OC_Check_Ygqx("库存报损_正式单_修改备注", False, "")
            Else
                btndelydd.Visible = True
                BtnDjsh.Visible = True
                BtnDjsh.Enabled = OC_Check_Ygqx("库存报损_存为正式单", False, "")
                btndelydd.Enabled = OC_Check_Ygqx("库存报损_待审核单_删除", False, "")
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchgbz.Enabled = OC_Check_Ygqx("库存报损_待审核单_更改", False, "")
            End If
            ' Picker mode overrides the choice above: it hides view, delete, void, undo-void and
            ' note whatever the type is. The approve button is not touched here.
            If Work_State_str = "单选" Then
                btnlook.Visible = False
                btndelydd.Visible = False
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchgbz.Visible = False
            End If

        End Set
    End Property
    ''' <summary>
    ''' Reassigning Cur_Find_DJ_TYPE at the end lets the picker hiding take effect at once. Because
    ''' Work_State_str persists, my_Load's later reassignment hides the same buttons again. Always
    ''' returns True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str
        Select Case _Work_State_str
            Case "单选"
                BtnSelect_djbh.Visible = True
                ' Full-row selection keeps the current row clear for the picker's double-click and
                ' Enter handling.
                Me.DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Case Else
                BtnSelect_djbh.Visible = False
        End Select
        Cur_Find_DJ_TYPE = YwDj_Type.Bs_zsd
        Return True
    End Function

    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cur_Find_DJ_TYPE = YwDj_Type.Bs_zsd
        ' The search range starts at the program-wide report start and end dates.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Call Fill_Ck(cmbck, YwDj_Type.Bs_zsd, True, True, True)
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Call Fill_StoreName(Me.cmbStoreName, True, True, True)
    End Sub

    ''' <summary>
    ''' Shared by the select button and a grid double-click. In picker mode it returns the current
    ''' row. Otherwise it opens that document, with DGV passed as sender.
    ''' </summary>
    Private Sub BtnSelect_djbh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSelect_djbh.Click, DGV.DoubleClick
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If BtnSelect_djbh.Visible = True Then
            If Ret_djbh() = True Then
                Me.DialogResult = DialogResult.OK
            End If
        Else
            btnlook_Click(DGV, e)
        End If
    End Sub
    ''' <summary>
    ''' Enter only acts in picker mode. Otherwise the grid's default Enter handling is left alone.
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.Enter Then
            If BtnSelect_djbh.Visible = True Then
                If Check_Btn_Allow() = False Then Exit Sub
                If Ret_djbh() = True Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False unless the current row has a date in 日期 and a non-empty 单据编号. Select_djbh is
    ''' reset to one empty string first, so a caller never sees a stale number after a failure.
    ''' </summary>
    Private Function Ret_djbh() As Boolean

        ReDim Select_djbh(0)
        Select_djbh(0) = ""
        If Me.DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Exit Function
        End If
        ' Rows without a real date in 日期 are refused silently, with no message. Select_rq is left
        ' unchanged in that case.
        If IsDate(Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("日期").Value) = False Then
            Exit Function
        End If
        ReDim Select_djbh(0)
        Select_djbh(0) = Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        ReDim Select_rq(0)
        Select_rq(0) = CDate(Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("日期").Value)
        ' An empty number is refused, but Select_rq has already been set by this point.
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Exit Function
        End If
        Ret_djbh = True

    End Function
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The printout gets the grid, the current mode's settings key, a title and a header with
        ' the date range as shown in the pickers.
        Dim frm As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "报损单", "起始时间:" + DTPrq1.Text + vbNewLine + "终止时间:" + DTPrq2.Text)
        ' The print form may dispose itself during construction, so it is only shown when still
        ' alive.
        If frm Is Nothing OrElse frm.IsDisposed Then
            Return
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp("sql", "")
    End Sub
    ''' <summary>
    ''' Public entry point. Find_Type "sql" takes the product condition from the filter control when
    ''' it is shown. "outform_in_sqlstr" uses the caller's condition. Any other value adds no
    ''' product condition. Each display-mode option that is checked runs its own builder.
    ''' </summary>
    Public Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        If Check_Start_Find_Condition() = False Then
            Exit Sub
        End If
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
    ''' Returns False, after a message, when neither status box is checked or no warehouse is
    ''' chosen. Because of this check, the builders never see both status boxes unchecked.
    ''' </summary>
    Private Function Check_Start_Find_Condition() As Boolean
        If Me.chkzt_YXDJ.Checked = False And Me.chkzt_ZFDJ.Checked = False Then
            MessageBox.Show("至少需要选择一个作废！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If

        If Me.cmbck.Text = "" Then
            MessageBox.Show("请先选择一个仓库！", "查询条件欠缺", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds one row per document line. It left-joins bookinfo for product attributes, sums 报损数量,
    ''' 码洋 and 实洋, and puts the total label in the 品名 column.
    ''' </summary>
    Private Sub Find_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        Dim Sumcol() As String = {"报损数量", "码洋", "实洋"}
        Dim Sumcol_Text As String = "品名"
        Dim Tj_Where_Str As String = ""
        Dim DjTabname As String

        Me.Cursor = Cursors.WaitCursor
        Try
            DjTabname = ""
            ' The formal-document option picks [报损单]. Otherwise the pending table is searched.
            If optdjtype_zsd.Checked = True Then
                DjTabname = "[报损单]"
            Else
                DjTabname = "[报损待审核单]"
            End If
            SqlStr = "select 单据编号, 日期, 仓库, 作废"
            ' bkid exists in both joined tables, so it is qualified with the document table.
            SqlStr = SqlStr & "," & DjTabname & ".[bkid],[条形码],[品名],[类别],[单位],[单价]"
            SqlStr = SqlStr & "," & DjTabname & ".成本单价, 报损数量,码洋, 实洋,备注,工号,门店名称"
            SqlStr = SqlStr & ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商"
            SqlStr = SqlStr & " from " & DjTabname

            SqlStr = SqlStr & " left join [bookinfo] on " & DjTabname & ".[bkid]=[bookinfo].[bkid] "
            ' Both dates are formatted with OC_format_DateTime and wrapped in ### markers, as in
            ' every builder here. BETWEEN includes both ends.
            Me.SqlStr = SqlStr + " where [日期] between ###" + DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "### and ###" + DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "###"
            If Me.Txtdjbh.Text <> "" Then
                ' Quotes are doubled so the text stays one SQL literal. The % on both sides makes
                ' it a substring match: "12" matches "BS0012X".
                SqlStr += " and [单据编号] like '%" & Replace(Me.Txtdjbh.Text, "'", "''") & "%'"
            End If
            ' "所有仓库" means no warehouse filter.
            If Me.cmbck.Text <> "所有仓库" Then
                SqlStr += " and [仓库]='" & Replace(Me.cmbck.Text, "'", "''") & "'"
            End If
            ' An empty store or "所有门店" means no store filter.
            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                SqlStr += " and  门店名称 = '" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            ' With both boxes checked no status filter is added. With one checked, 作废 must equal
            ' the matching status value.
            If Me.chkzt_YXDJ.Checked = True And Me.chkzt_ZFDJ.Checked = True Then

            Else
                If Me.chkzt_YXDJ.Checked = True Then
                    SqlStr += " and [作废]='" & Mdl_全局变量.YwDj_Zt.YXDJ & "'"
                End If
                If Me.chkzt_ZFDJ.Checked = True Then
                    SqlStr += " and [作废]='" & Mdl_全局变量.YwDj_Zt.ZFDJ & "'"
                End If
            End If

            ' The product condition applies directly to the joined row here, so it may name
            ' bookinfo columns.
            Select Case Find_Type.ToLower
                Case Is = "sql"
                    If Find_SP_Window_FLag = True Then
                        Tj_Where_Str = Me.UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, Me.cmbck.Text)
                    End If
                Case Is = "outform_in_sqlstr"
                    Tj_Where_Str = Outform_in_Sqlstr
                Case Else
            End Select
            If Tj_Where_Str <> "" Then
                ' Parentheses keep an OR inside the product condition from escaping the AND chain.
                SqlStr += " and (" & Tj_Where_Str & ")"
            End If
            ' Ordering by number, then line id, keeps each document's lines together and in stored
            ' order.
            SqlStr += " order by [单据编号]," & DjTabname & ".[id] "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Me.SqlStr.ToString, rd)
            ' The grid is unbound before the helper is reconfigured. The steps must run in order:
            ' fill the table, append the sum row, bind, colour by 作废, then hide restricted
            ' columns.
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = rd
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找报损单出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on success and on error: the reader is closed, the cursor restored and the
            ' progress prompt removed.
            If Not IsNothing(rd) Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Totals per item. An inner query groups the matching lines by bkid, and an outer query joins
    ''' bookinfo for names and attributes, ordered by 品名.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        Dim Sumcol() As String = {"报损数量", "码洋", "实洋"}
        Dim Sumcol_Text As String = "品名"
        Dim Tj_Where_Str As String = ""
        Dim Djtabname As String
        Dim Sql_Str_Spxx As String


        Me.Cursor = Cursors.WaitCursor
        Try
            Djtabname = ""
            If optdjtype_zsd.Checked = True Then
                Djtabname = "[报损单]"
            Else
                Djtabname = "[报损待审核单]"
            End If

            ' Grouping merges an item across documents: lines of 3 and 5 for the same bkid give
            ' one row with 报损数量 8.
            Me.SqlStr = "select bkid,sum(报损数量) as 报损数量,sum(码洋) as 码洋,sum(实洋) as 实洋  from " & Djtabname
            Me.SqlStr = SqlStr + " where [日期] between ###" + DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "### and ###" + DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "###"
            If Me.Txtdjbh.Text <> "" Then
                SqlStr += " and [单据编号] like '%" & Replace(Me.Txtdjbh.Text, "'", "''") & "%'"
            End If
            If Me.cmbck.Text <> "所有仓库" Then
                SqlStr += " and [仓库]='" & Replace(Me.cmbck.Text, "'", "''") & "'"
            End If
            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                SqlStr += " and  门店名称 = '" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            If Me.chkzt_YXDJ.Checked = True And Me.chkzt_ZFDJ.Checked = True Then

            Else
                If Me.chkzt_YXDJ.Checked = True Then
                    SqlStr += " and [作废]='" & Mdl_全局变量.YwDj_Zt.YXDJ & "'"
                End If
                If Me.chkzt_ZFDJ.Checked = True Then
                    SqlStr += " and [作废]='" & Mdl_全局变量.YwDj_Zt.ZFDJ & "'"
                End If
            End If


            Select Case Find_Type.ToLower
                Case Is = "sql"
                    If Find_SP_Window_FLag = True Then
                        Tj_Where_Str = Me.UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, Me.cmbck.Text)
                    End If
                Case Is = "outform_in_sqlstr"
                    Tj_Where_Str = Outform_in_Sqlstr
                Case Else
            End Select
            If Tj_Where_Str <> "" Then
                ' The inner query has no bookinfo columns, so the product condition is applied
                ' through a bkid subquery.
                SqlStr += " and bkid in ( select bkid from bookinfo where " & Tj_Where_Str & ")"
            End If
            SqlStr += " group by bkid"
            Sql_Str_Spxx = ""
            Sql_Str_Spxx = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.报损数量,dj.码洋,dj.实洋,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
            ' A left join keeps totals for a bkid that has no bookinfo row, with empty descriptive
            ' columns.
            Sql_Str_Spxx = Sql_Str_Spxx & " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
            Sql_Str_Spxx += " order by sp.品名 "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Sql_Str_Spxx, rd)
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = rd
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            ' This result has no 作废 column, so the sum row gets no status arguments and the rows
            ' are not coloured.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找报损单出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(rd) Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Hides columns such as cost price according to the user's rights. It runs after every search
    ''' and after the column dialog, because each rebind or settings change can show them again.
    ''' </summary>
    Private Sub Check_Qx()
        Dim NotShowCol() As String = {"成本单价", "报损金额", "合计金额"}
        Dim Qxcol() As String = {}
        Set_DGV_YgQx(Me.DGV, NotShowCol, Qxcol)

    End Sub
    ''' <summary>
    ''' One row per document. The document table also holds per-line bkid values, so DISTINCT over
    ''' the header columns collapses a document's lines: four lines become one row. The totals are
    ''' labelled in the 作废 column.
    ''' </summary>
    Private Sub Find_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        Dim Sumcol() As String = {"合计数量", "合计码洋", "合计实洋"}
        Dim Sumcol_Text As String = "作废"
        Dim Tj_Where_Str As String = ""
        Dim DjTabname As String

        Me.Cursor = Cursors.WaitCursor
        Try
            DjTabname = ""
            If Me.optdjtype_zsd.Checked = True Then
                DjTabname = "[报损单]"
            Else
                DjTabname = "[报损待审核单]"
            End If
            SqlStr = "select distinct 单据编号, 日期, 仓库, 作废"
            SqlStr += " ,合计数量,  合计码洋,合计实洋,单据备注,工号,门店名称,机器编号"

            SqlStr = SqlStr & " from " & DjTabname
            Me.SqlStr = SqlStr + " where [日期] between ###" + DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "### and ###" + DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) + "###"
            If Me.Txtdjbh.Text <> "" Then
                SqlStr += " and [单据编号] like '%" & Replace(Me.Txtdjbh.Text, "'", "''") & "%'"
            End If
            If Me.cmbck.Text <> "所有仓库" Then
                SqlStr += " and [仓库]='" & Replace(Me.cmbck.Text, "'", "''") & "'"
            End If
            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                SqlStr += " and  门店名称 = '" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            If Me.chkzt_YXDJ.Checked = True And Me.chkzt_ZFDJ.Checked = True Then

            Else
                If Me.chkzt_YXDJ.Checked = True Then
                    SqlStr += " and [作废]='" & Mdl_全局变量.YwDj_Zt.YXDJ & "'"
                End If
                If Me.chkzt_ZFDJ.Checked = True Then
                    SqlStr += " and [作废]='" & Mdl_全局变量.YwDj_Zt.ZFDJ & "'"
                End If
            End If

            Select Case Find_Type.ToLower
                Case Is = "sql"
                    If Find_SP_Window_FLag = True Then
                        Tj_Where_Str = Me.UC_find_windows_sp1.Get_SQLstr(Me.cmbStoreName.Text, Me.cmbck.Text)
                    End If
                Case Is = "outform_in_sqlstr"
                    Tj_Where_Str = Outform_in_Sqlstr
                Case Else
            End Select

            If Tj_Where_Str <> "" Then
                ' The product filter keeps a whole document if any of its lines has a matching
                ' bkid. DISTINCT then reduces it to a single row.
                SqlStr += " and [bkid] in (select [bkid] from [bookinfo] where " & Tj_Where_Str & ")"
            End If
            SqlStr += " order by [单据编号]"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(Me.SqlStr.ToString, rd)
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = rd
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            Check_Qx()

        Catch ex As Exception
            MsgBox("查找报损单出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(rd) Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sorting is left to the helper, which holds the current table.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The column settings dialog opens at the mouse position. Rights are re-applied afterwards
        ' so restricted columns stay hidden.
        Dim frm As New frmDgvMenu(Me, Me.DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
        Check_Qx()
    End Sub

    ''' <summary>
    ''' Opens the document in the current row with the current type. Summary mode is blocked because
    ''' its rows carry no 单据编号.
    ''' </summary>
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Dim djbh As String
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        djbh = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        End If

        Call Look_YWDJ(Cur_Find_DJ_TYPE, djbh, False, False)

    End Sub
    Private Sub optdjtype_zsd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optdjtype_zsd.CheckedChanged
        ' Switching the document type fires both option handlers. Both compute the type from
        ' optdjtype_zsd, but only the newly checked one searches, so one switch runs one search.
        ' The Visible test stops searches during loading.
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked = True, YwDj_Type.Bs_zsd, YwDj_Type.Bs_ydd)
        If Me.Visible = True And optdjtype_zsd.Checked = True Then
            Call Find_sp("sql", "")
        End If
    End Sub
    Private Sub optdjtype_ydd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optdjtype_ydd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked = True, YwDj_Type.Bs_zsd, YwDj_Type.Bs_ydd)
        If Me.Visible = True And optdjtype_ydd.Checked = True Then
            Call Find_sp("sql", "")
        End If
    End Sub
    ''' <summary>
    ''' Runs only for the option being checked, not the one being cleared, so a mode change runs a
    ''' single search.
    ''' </summary>
    Private Sub Optdispmode_dj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_dj.CheckedChanged
        If Me.Visible = True And Optdispmode_dj.Checked = True Then
            Call Find_sp("sql", "")
        End If

    End Sub
    Private Sub Optdispmode_mx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True And Optdispmode_mx.Checked = True Then
            Call Find_sp("sql", "")
        End If

    End Sub
    Private Sub Optdispmode_tj_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = True And Optdispmode_tj.Checked = True Then
            Call Find_sp("sql", "")
        End If

    End Sub


    ''' <summary>
    ''' Deletes the checked pending documents after confirmation. The local Select_djbh hides the
    ''' public field, so a picker result is not disturbed. The type is always the pending type,
    ''' because this button is only visible in that mode.
    ''' </summary>
    Private Sub btndelydd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btndelydd.Click
        Dim Select_djbh() As String
        Dim ChkColName As String
        Dim quanxuan_flag As Boolean

        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If MsgBox("您确认要删除这些选中的单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        quanxuan_flag = False
        ' A bound of -1 starts an empty array for Select_Dgv_Rows to fill from the 单据编号 column.
        ReDim Select_djbh(-1)
        ChkColName = "单据编号"
        If Select_Dgv_Rows(Me.DGV, ChkColName, Select_djbh, quanxuan_flag, False, True, False) = True Then
            Call Del_YWDJ(YwDj_Type.Bs_ydd, Select_djbh, True, "", True)
            ' The row numbers are rewritten right after deletion, and then the full search reloads
            ' the grid.
            CLass_Dgv.OC_Dgv_XH_rewrite()
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
            Call Find_sp("sql", "")
        Else
            MsgBox("您还没有选中单据，请点击表格进行选择")
        End If


    End Sub
    ''' <summary>
    ''' Undo-void needs a picked row whose date passes Check_JZ_Date. A frmkcbs built with True does
    ''' the work without being shown, and the grid is reloaded only when it succeeds.
    ''' </summary>
    Private Sub btndj_cxzf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndj_cxzf.Click
        Dim frm As frmkcbs

        If Check_Btn_Allow() = False Then
            Exit Sub
        End If

        If Ret_djbh() = False Then
            Exit Sub
        End If
        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If
        frm = New frmkcbs(True)
        If frm Is Nothing OrElse frm.IsDisposed = True Then
            Exit Sub
        End If
        If frm.Dj_CXZF(Select_djbh(0)) = True Then
            Call Find_sp("sql", "")
        End If
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' Same guard sequence as undo-void, but it voids the picked document.
    ''' </summary>
    Private Sub btndj_zf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndj_zf.Click
        Dim frm As frmkcbs
        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If Ret_djbh() = False Then
            Exit Sub
        End If
        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If
        frm = New frmkcbs(True)
        If frm Is Nothing OrElse frm.IsDisposed = True Then
            Exit Sub
        End If
        If frm.Dj_ZF(Select_djbh(0)) = True Then
            Call Find_sp("sql", "")
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Gives a settings key per display mode, used for printing and column settings. With form name
    ''' F, detail mode gives "F.DGV.明细". With no mode checked the key is empty.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        If Optdispmode_dj.Checked = True Then
            Return Me.Name & "." & Me.DGV.Name & ".单据"
        ElseIf Optdispmode_mx.Checked = True Then
            Return Me.Name & "." & Me.DGV.Name & ".明细"
        ElseIf Optdispmode_tj.Checked = True Then
            Return Me.Name & "." & Me.DGV.Name & ".汇总"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Summary mode lists items, not documents, so every document action is refused while it is
    ''' selected.
    ''' </summary>
    Private Function Check_Btn_Allow() As Boolean
        If Optdispmode_tj.Checked = True Then
            MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Multi-document printing runs in its own dialog and does not use this grid's selection.
    ''' </summary>
    Private Sub btnprn_mult_Click(sender As Object, e As EventArgs) Handles btnprn_mult.Click
        Dim frmprn As New Frmprndj_mult
        frmprn.ShowDialog()
        frmprn.Dispose()
    End Sub

    ''' <summary>
    ''' Editing the note has the same row and closing-date checks as voiding. If loading the current
    ''' note fails, the dialog is disposed unshown. The grid reloads only when the dialog returns
    ''' OK.
    ''' </summary>
    Private Sub btnchgbz_Click(sender As Object, e As EventArgs) Handles btnchgbz.Click
        Dim Bz_frm As frminput_chg_bz

        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        If Ret_djbh() = False Then
            Exit Sub
        End If
        If Check_JZ_Date(Select_rq(0)) = False Then
            Exit Sub
        End If
        Bz_frm = New frminput_chg_bz
        If Bz_frm.Load_dj_bz(Select_djbh(0), Cur_Find_DJ_TYPE) = False Then
            Bz_frm.Dispose()
            Exit Sub
        End If

        If Bz_frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Call Find_sp("sql", "")
        End If
        Bz_frm.Dispose()


    End Sub

    ''' <summary>
    ''' Sends the checked document numbers to the approval dialog with the formal type, and reloads
    ''' the grid only on OK.
    ''' </summary>
    Private Sub BtnDjsh_Click(sender As Object, e As EventArgs) Handles BtnDjsh.Click
        Dim select_djbh() As String
        Dim ChkColName As String
        Dim Quanxuan_Flag As Boolean
        Dim Frm_Djsh As Frmdjsh

        If Check_Btn_Allow() = False Then
            Exit Sub
        End If
        Quanxuan_Flag = False
        ReDim select_djbh(-1)
        ChkColName = "单据编号"
        If Select_Dgv_Rows(Me.DGV, ChkColName, select_djbh, Quanxuan_Flag, False, True, False) = True Then
            Frm_Djsh = New Frmdjsh(YwDj_Type.Bs_zsd, select_djbh)
            If Frm_Djsh.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call Find_sp("sql", "")
            End If
            Frm_Djsh.Dispose()
        Else
            MsgBox("您还没有选中单据，请点击表格选择单据")
        End If

    End Sub
    ''' <summary>
    ''' A right-click in the grid opens the shared context handler with the current document type.
    ''' </summary>
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, Cur_Find_DJ_TYPE)
        End If
    End Sub

End Class
