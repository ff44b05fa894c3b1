' Searches two stock-count document tables, [盘点单] and [盘点待审核单], over a date range with warehouse,
' store, status and optional product filters, and shows the rows in DGV in one of three layouts:
' document headers, document lines joined to bookinfo, or per-bkid totals. Each search builds SQL
' text, runs it through CNmain.RunSql, and hands the reader to the shared CLass_Dgv helper, which
' fills a DataTable, adds a sum row and binds the grid. Buttons then act on the selected row's
' 单据编号: view, void, undo void, edit note, delete, send for review, or merge several pending
' documents into a new one, and most re-run the search afterwards. Cur_Find_DJ_TYPE follows the
' table choice and decides which buttons show, while Set_Window_Work_State can switch the form
' into a pick-one mode that returns Select_djbh to the caller. Option Compare Text makes every
' string comparison in this file case-insensitive.
Option Compare Text
Public Class FrmKcpd_Find
    ''' <summary>
    ''' One helper instance is reused by every search; each search reassigns its table, reader, grid
    ''' and sum settings before filling, so nothing from an earlier layout is relied on.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    ''' <summary>
    ''' Replaced by a new DataTable on each search and handed to CLass_Dgv.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Item_Type As String = "商品"

    ''' <summary>
    ''' Filled by Ret_djbh with exactly one entry; in pick-one mode the caller reads it after the
    ''' form closes with DialogResult OK. Entry 0 is reset to "" before each attempt, so a failed
    ''' pick leaves an empty string rather than the previous number.
    ''' </summary>
    Public Select_djbh() As String '要选择的单据编号
    ''' <summary>
    ''' Holds the 日期 of the same row as Select_djbh(0); void, undo-void and note edits pass it to
    ''' Check_JZ_Date.
    ''' </summary>
    Dim Select_rq() As Date
    Dim _Cur_Find_DJ_TYPE As String '标识 当前是查询哪个单据类型的  单据
    ''' <summary>
    ''' Set only by Set_Window_Work_State; the Cur_Find_DJ_TYPE setter reads it to hide the
    ''' document-changing buttons in "单选" mode.
    ''' </summary>
    Dim Work_State_str As String = ""
    ''' <summary>
    ''' False keeps the product filter control hidden and makes the "sql" searches ignore its
    ''' conditions.
    ''' </summary>
    Dim Find_SP_Window_FLag As Boolean = False '标识 是否打开 商品查找窗体   漠认是关闭的
    ''' <summary>
    ''' Builds the controls, sets the icon, then checks the 库存盘点_查看单据 permission; when OC_Check_Ygqx
    ''' returns False, Close is called inside the constructor and the rest of the body is skipped.
    ''' </summary>
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        If Not OC_Check_Ygqx("库存盘点_查看单据", True) Then
            Close()
            Exit Sub
        End If
 
    End Sub


    ''' <summary>
    ''' Re-applies the stored flag once the form is shown, so the button text, control visibility
    ''' and panel height match it after the designer layout.
    ''' </summary>
    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub

    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' Setting this property both stores the flag and redraws the filter area; writing
    ''' Find_SP_Window_FLag directly would leave the button text and panel height stale.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal Value As Boolean)
            Find_SP_Window_FLag = Value
            Find_SP_Windows_Disp()
        End Set
    End Property
    ''' <summary>
    ''' While the filter control changes size, the panel follows it so the control is not clipped.
    ''' </summary>
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    ''' <summary>
    ''' Collapsed state sizes Pan_find to Pandj.Height so only the document conditions remain;
    ''' expanded state stretches it to the bottom edge of UC_find_windows_sp1.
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
    ''' Setter order matters: buttons are first set per document type, then the "单选" block hides
    ''' action buttons again, overriding the Visible = True lines above. For YwDj_Type.Pd_zsd the
    ''' merge, delete and review buttons are hidden and void/undo-void appear; any other value shows
    ''' the pending-document buttons instead. Enabled states come from OC_Check_Ygqx, so buttons
    ''' stay visible but disabled when permission is missing.
    ''' </summary>
    Property Cur_Find_DJ_TYPE() As String
        Get
            Return _Cur_Find_DJ_TYPE
        End Get
        Set(ByVal Value As String)
            _Cur_Find_DJ_TYPE = Value
            If _Cur_Find_DJ_TYPE = YwDj_Type.Pd_zsd Then
                btndjhb.Visible = False
                btndelydd.Visible = False
                BtnDjsh.Visible = False
                btndj_cxzf.Visible = True
                btndj_zf.Visible = True
                btndj_cxzf.Enabled = OC_Check_Ygqx("库存盘点_正式单_作废", False)
                btndj_zf.Enabled = OC_Check_Ygqx("库存盘点_正式单_作废", False)

                btnchgbz.Enabled = OC_Check_Ygqx("库存盘点_正式单_修改备注", False)

            Else
                btndjhb.Visible = True
                btndelydd.Visible = True
                BtnDjsh.Visible = True
                BtnDjsh.Enabled = OC_Check_Ygqx("库存盘点_存为正式单", False)
                btndelydd.Enabled = OC_Check_Ygqx("库存盘点_待审核单_删除", False)
                btndj_cxzf.Visible = False
                btndj_zf.Visible = False
                btnchgbz.Enabled = OC_Check_Ygqx("库存盘点_待审核单_更改", False)
            End If
            ' Only "单选" changes anything here; any other work state keeps the choices made above.
            Select Case Work_State_str
                Case "单选"
                    btndjhb.Visible = False
                    btnlook.Visible = False
                    btndelydd.Visible = False
                    btndj_cxzf.Visible = False
                    btndj_zf.Visible = False
                    btnchgbz.Visible = False


            End Select

        End Set
    End Property

    ''' <summary>
    ''' Stores the mode first so the Cur_Find_DJ_TYPE assignment at the end applies the "单选" hiding;
    ''' FullRowSelect makes a click pick a whole document row. Always returns True. my_Load assigns
    ''' Cur_Find_DJ_TYPE again, and because Work_State_str persists, the hiding is reapplied then
    ''' too.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str
        Select Case _Work_State_str
            Case "单选"
                BtnSelect_djbh.Visible = True
                DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Case Else
                BtnSelect_djbh.Visible = False

        End Select
        Cur_Find_DJ_TYPE = YwDj_Type.Pd_zsd
        Return True
    End Function
    ''' <summary>
    ''' Starts on the formal table type with report default dates. The option handlers below search
    ''' only when Me.Visible is True, so radio state set before showing does not start a query.
    ''' </summary>
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cur_Find_DJ_TYPE = YwDj_Type.Pd_zsd
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Ck(cmbck, YwDj_Type.Pd_zsd, True, True, True)
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Fill_StoreName(cmbStoreName, True, True, True)
    End Sub

    ''' <summary>
    ''' Shared by the button and a grid double-click. In pick-one mode a valid pick closes the
    ''' dialog with OK; otherwise the double-click opens the row through btnlook_Click.
    ''' Check_Btn_Allow blocks both in the per-bkid layout, whose rows carry no 单据编号.
    ''' </summary>
    Private Sub BtnSelect_djbh_Click(sender As Object, e As EventArgs) Handles BtnSelect_djbh.Click, DGV.DoubleClick
        If Not Check_Btn_Allow() Then Exit Sub
        If BtnSelect_djbh.Visible Then
            If Ret_djbh() Then
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                Exit Sub
            End If
        Else
            btnlook_Click(DGV, e)
        End If
    End Sub
    ''' <summary>
    ''' Enter acts only in pick-one mode; in other modes the key is left to the grid.
    ''' </summary>
    Private Sub DGV_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV.KeyDown
        If e.KeyCode = Keys.Enter Then
            If BtnSelect_djbh.Visible Then
                If Not Check_Btn_Allow() Then Exit Sub
                If Ret_djbh() Then
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False for no current row, for a row whose 日期 cell is not a date (for example a row
    ''' without a date value), or for an empty 单据编号. On success Select_djbh(0) and Select_rq(0) come
    ''' from the same row.
    ''' </summary>
    Private Function Ret_djbh() As Boolean
        ReDim Select_djbh(0)
        Select_djbh(0) = ""
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        ' The date test runs before any number is copied, so a row failing it leaves
        ' Select_djbh(0) as "" and shows no message.
        If Not IsDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value) Then Return False
        ReDim Select_djbh(0)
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
    ''' Passes the grid, its layout key from Get_Tab_Dgv_Name and the date range text; the dialog is
    ''' shown only if the new form is not already disposed.
    ''' </summary>
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Get_Tab_Dgv_Name, "盘点单", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If F Is Nothing OrElse F.IsDisposed Then
        Else
            F.ShowDialog()
            F.Dispose()
        End If
    End Sub


    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp("sql")
    End Sub

    ''' <summary>
    ''' Validates conditions once, then runs the query for whichever display option is checked.
    ''' Find_Type "sql" takes extra conditions from the product filter control when it is shown;
    ''' "outform_in_sqlstr" takes Outform_in_Sqlstr from the caller instead; any other value adds
    ''' none. The match goes through ToLower, so "SQL" works the same.
    ''' </summary>
    Sub Find_sp(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        If Not Check_Start_Find_Condition() Then Exit Sub
        If Optdispmode_dj.Checked Then Find_sp_hz(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_mx.Checked Then Find_sp_mx(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_tj.Checked Then Find_sp_tj(Find_Type, Outform_in_Sqlstr)
    End Sub
    ''' <summary>
    ''' With neither status box checked the status block below would add no condition and return
    ''' both states, so that case is stopped here, as is an empty warehouse box.
    ''' </summary>
    Private Function Check_Start_Find_Condition() As Boolean
        If Not chkzt_YXDJ.Checked And Not chkzt_ZFDJ.Checked Then
            System.Windows.Forms.MessageBox.Show("至少需要选择一个单据状态！", "查询条件欠缺", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        End If
        If cmbck.Text = "" Then
            System.Windows.Forms.MessageBox.Show("请先选择一个仓库！", "查询条件欠缺", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Line-level layout: one row per document line with product columns from bookinfo via a left
    ''' join, so lines whose bkid has no bookinfo row still appear with empty product fields.
    ''' </summary>
    Private Sub Find_sp_mx(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Hjcols() As String = {"盘点数量", "盘点码洋", "盘点实洋", "盘点前数量", "盘点前码洋", "盘点前实洋", "盈亏数量",
                                   "盈亏码洋", "盈亏实洋"}
        Dim SumText As String = "品名"
        Dim tmp_Find_Condition_str As String = ""

        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim tabname As String = ""

            ' optdjtype_zsd picks the formal table, otherwise the pending one; each layout method
            ' repeats this choice.
            If optdjtype_zsd.Checked Then tabname = "[盘点单]" Else tabname = "[盘点待审核单]"
            SqlStr = "select 单据编号, 日期, 仓库, 盘点方式,作废"
            SqlStr = SqlStr & "," & tabname & ".[bkid],[条形码],[品名],[类别],[单位],bookinfo.单价"
            SqlStr = SqlStr & "," & tabname & ".成本单价, 盘点数量, 盘点码洋, 盘点实洋,盘点前数量,盘点前码洋,盘点前实洋,盈亏数量,盈亏码洋,盈亏实洋,备注,工号,门店名称"
            SqlStr = SqlStr & ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商"

            SqlStr = SqlStr & " from " & tabname

            SqlStr = SqlStr & " left join [bookinfo] on " & tabname & ".[bkid]=[bookinfo].[bkid] "

            ' Me.SqlStr and SqlStr are the same field here; the where clause always starts with
            ' the date range so every later condition can begin with " and".
            Me.SqlStr = SqlStr & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If Not Txtdjbh.Text = "" Then SqlStr = SqlStr & " and [单据编号] like '%" & Txtdjbh.Text.Replace("'", "''") & "%'"
            ' "所有仓库" means no warehouse condition. Single quotes in typed text are doubled so a
            ' value like O'Brien stays one literal.
            If Not cmbck.Text = ("所有仓库") Then SqlStr = SqlStr & " and [仓库]='" & cmbck.Text.Replace("'", "''") & "'"

            If chkDisp_Have_yk.Checked Then SqlStr = SqlStr & " and 盈亏数量<>0"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then SqlStr = SqlStr & " and  门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"

            ' Both boxes: no condition. One box: an equality on [作废] with that status value.
            ' Neither box cannot reach here because Check_Start_Find_Condition rejects it.
            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then '如果都选中了状态,则不限制单据的状态
            Else
                If chkzt_YXDJ.Checked Then SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
                If chkzt_ZFDJ.Checked Then SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
            End If
            Select Case Find_Type.ToLower
                Case "sql"

                    If Find_SP_Window_FLag Then
                        tmp_Find_Condition_str = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    tmp_Find_Condition_str = Outform_in_Sqlstr
            End Select
            ' Because bookinfo is already joined, the filter text is added directly, wrapped in
            ' parentheses so any or inside it stays grouped under the preceding and.
            If tmp_Find_Condition_str <> "" Then
                SqlStr = SqlStr & " and (" & tmp_Find_Condition_str & ")"
            End If
            ' Sorting by number, then line id, keeps each document's lines together in entry
            ' order.
            SqlStr = SqlStr & " order by [单据编号]," & tabname & ".[id] "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' RunSql fills SQLreader; from here on the Finally block closes it whatever happens.
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV

            CLass_Dgv.T_Sumcol_Text = SumText
            CLass_Dgv.T_Sumcol_hjcols = Hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            ' Order: fill the table from the reader, append the sum row over Hjcols, bind to DGV,
            ' then call Set_Dgv_djzt_ZFDJ_Color with the 作废 column. The sum row is added before
            ' binding so it appears in the grid.
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            ' Column restrictions are reapplied after each bind because binding creates new
            ' columns.
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找盘点单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try

    End Sub

    ''' <summary>
    ''' Header-level layout: one row per document, with totals read from the 合计 columns of the
    ''' chosen table itself; DISTINCT drops exact duplicate rows.
    ''' </summary>
    Private Sub Find_sp_hz(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Hjcols() As String = {"合计盘点数量", "合计盘点码洋", "合计盘点实洋", "合计盈亏数量",
                                  "合计盈亏码洋", "合计盈亏实洋"}
        Dim SumText As String = "盘点方式"
        Dim tmp_Find_Condition_str As String = ""

        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim tabname As String = ""
            If optdjtype_zsd.Checked Then tabname = "[盘点单]" Else tabname = "[盘点待审核单]"

            SqlStr = "select distinct  单据编号, 日期, 仓库, 盘点方式,作废"

            SqlStr = SqlStr & " ,合计盘点数量,合计盘点码洋,合计盘点实洋,合计盈亏数量,合计盈亏码洋,合计盈亏实洋,单据备注,工号,门店名称,机器编号"


            SqlStr = SqlStr & " from " & tabname


            Me.SqlStr = SqlStr & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If Not Txtdjbh.Text = "" Then SqlStr = SqlStr & " and [单据编号] like '%" & Txtdjbh.Text.Replace("'", "''") & "%'"
            If Not cmbck.Text = ("所有仓库") Then SqlStr = SqlStr & " and [仓库]='" & cmbck.Text.Replace("'", "''") & "'"

            ' This tests the document total, so a document whose line differences sum to zero is
            ' left out even if single lines differ.
            If chkDisp_Have_yk.Checked Then SqlStr = SqlStr & " and 合计盈亏数量<>0"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then SqlStr = SqlStr & " and  门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"

            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then '如果都选中了状态,则不限制单据的状态
            Else
                If chkzt_YXDJ.Checked Then SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
                If chkzt_ZFDJ.Checked Then SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
            End If
            Select Case Find_Type.ToLower
                Case "sql"

                    If Find_SP_Window_FLag Then
                        tmp_Find_Condition_str = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                    End If
                Case "outform_in_sqlstr"
                    tmp_Find_Condition_str = Outform_in_Sqlstr
            End Select
            ' This query has no join, so product conditions go through a bkid subquery on
            ' bookinfo; a document matches when any of its rows has a matching bkid.
            If tmp_Find_Condition_str <> "" Then SqlStr = SqlStr & " and [bkid] in (select [bkid] from [bookinfo] where " & tmp_Find_Condition_str & ")"

            SqlStr = SqlStr & " order by [单据编号]  "


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV

            CLass_Dgv.T_Sumcol_Text = SumText
            CLass_Dgv.T_Sumcol_hjcols = Hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()
            ' Rows sharing a 单据编号 go through OC_DT_del_samp_Row with the 合计 columns before the sum
            ' row is built, so the sum covers what remains.
            CLass_Dgv.OC_DT_del_samp_Row("单据编号", New String() {"合计盘点数量", "合计盘点码洋", "合计盘点实洋", "合计盈亏数量",
                                  "合计盈亏码洋", "合计盈亏实洋"})
            CLass_Dgv.OC_DT_Add_SumRow(New String() {"作废"}, New String() {"作废"}, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            CLass_Dgv.Set_Dgv_djzt_ZFDJ_Color("作废")
            ' Among the three layouts only this one calls OC_Dgv_XH_rewrite, following the row
            ' removal above.
            CLass_Dgv.OC_Dgv_XH_rewrite()


            Check_Qx()
        Catch ex As Exception
            MsgBox("查找盘点单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try

    End Sub

    ''' <summary>
    ''' Per-product layout: the inner query sums every count column by bkid over the filtered rows,
    ''' and an outer query joins bookinfo for product fields. The result has no 单据编号 column, which
    ''' is why Check_Btn_Allow refuses document actions in this layout.
    ''' </summary>
    Private Sub Find_sp_tj(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        Dim Hjcols() As String = {"盘点数量", "盘点码洋", "盘点实洋", "盘点前数量", "盘点前码洋", "盘点前实洋", "盈亏数量",
                                   "盈亏码洋", "盈亏实洋"}
        Dim SumText As String = "品名"
        Dim tmp_Find_Condition_str As String = ""

        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim tabname As String = ""
            If optdjtype_zsd.Checked Then tabname = "[盘点单]" Else tabname = "[盘点待审核单]"

            SqlStr = "select bkid,sum(盘点数量) as 盘点数量,sum(盘点码洋) as 盘点码洋,sum(盘点实洋) as 盘点实洋,sum(盘点前数量) as 盘点前数量,sum(盘点前码洋) as 盘点前码洋,sum(盘点前实洋) as 盘点前实洋,sum(盈亏数量) as 盈亏数量,sum(盈亏码洋) as 盈亏码洋,sum(盈亏实洋) as 盈亏实洋 from " & tabname

            Me.SqlStr = SqlStr & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If Not Txtdjbh.Text = "" Then SqlStr = SqlStr & " and [单据编号] like '%" & Txtdjbh.Text.Replace("'", "''") & "%'"
            If Not cmbck.Text = ("所有仓库") Then SqlStr = SqlStr & " and [仓库]='" & cmbck.Text.Replace("'", "''") & "'"
            ' Unlike the other layouts, no difference filter is added here; it is applied to the
            ' summed value in the outer query.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then SqlStr = SqlStr & " and  门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"

            If chkzt_YXDJ.Checked And chkzt_ZFDJ.Checked Then '如果都选中了状态,则不限制单据的状态
            Else
                If chkzt_YXDJ.Checked Then SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.YXDJ & "'"
                If chkzt_ZFDJ.Checked Then SqlStr = SqlStr & " and [作废]='" & YwDj_Zt.ZFDJ & "'"
            End If
            Select Case Find_Type.ToLower
                Case "sql"

                    If Find_SP_Window_FLag Then tmp_Find_Condition_str = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
                Case "outform_in_sqlstr"
                    tmp_Find_Condition_str = Outform_in_Sqlstr
            End Select
            ' Product conditions go through a bkid subquery because the inner query has no join.
            If tmp_Find_Condition_str <> "" Then SqlStr = SqlStr & " and bkid in ( select bkid from bookinfo where " & tmp_Find_Condition_str & ")"

            SqlStr = SqlStr & " group by bkid"
            Dim s_tmp As String = ""
            s_tmp = "Select dj.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,dj.盘点数量,dj.盘点码洋,dj.盘点实洋,盘点前数量,盘点前码洋,盘点前实洋,盈亏数量,盈亏码洋,盈亏实洋,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商 "
            s_tmp = s_tmp & " from (" & SqlStr & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
            ' Testing the summed value means a product counted +2 in one document and -2 in
            ' another totals 0 and is hidden.
            If chkDisp_Have_yk.Checked Then s_tmp = s_tmp & " where dj.盈亏数量<>0"
            s_tmp = s_tmp & " order by sp.品名 "


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(s_tmp, SQLreader)
            Dt = New DataTable
            DGV.DataSource = Nothing
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV

            CLass_Dgv.T_Sumcol_Text = SumText
            CLass_Dgv.T_Sumcol_hjcols = Hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_SQLreader_fill_DT()

            ' Nothing is passed for both arrays since this layout has no 作废 column, and no status
            ' colouring follows.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找盘点单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try

    End Sub

    ''' <summary>
    ''' Applies Set_DGV_YgQx to the cost-price and 实洋 columns of all three layouts; one list serves
    ''' every layout, including names a given layout lacks.
    ''' </summary>
    Sub Check_Qx()
        Set_DGV_YgQx(DGV, New String() {"成本单价", "盘点实洋", "盘点前实洋", "盈亏实洋", "合计盘点实洋", "合计盈亏实洋"}, New String() {})
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick

        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The menu can change columns, so Check_Qx runs again afterwards.
    ''' </summary>
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim F As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        F.Left = MousePosition.X
        F.Top = MousePosition.Y
        F.ShowDialog()
        F.Dispose()
        Check_Qx()
    End Sub

    ''' <summary>
    ''' Opens the current row's document with the current document type, so a pending row opens as
    ''' pending and a formal row as formal.
    ''' </summary>
    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles btnlook.Click
        If Not Check_Btn_Allow() Then Exit Sub
        Dim djbh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        Look_YWDJ(Cur_Find_DJ_TYPE, djbh, False, False)
    End Sub

    ''' <summary>
    ''' Both radios of a pair raise CheckedChanged on one switch; each handler searches only when
    ''' its own option became checked, so a switch runs one query. Me.Visible keeps searches from
    ''' running before the form is shown.
    ''' </summary>
    Private Sub optdjtype_zsd_CheckedChanged(sender As Object, e As EventArgs) Handles optdjtype_zsd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd)
        If Me.Visible And optdjtype_zsd.Checked Then Find_sp("sql")
    End Sub

    Private Sub optdjtype_ydd_CheckedChanged(sender As Object, e As EventArgs) Handles optdjtype_ydd.CheckedChanged
        Cur_Find_DJ_TYPE = IIf(optdjtype_zsd.Checked, YwDj_Type.Pd_zsd, YwDj_Type.Pd_ydd)
        If Me.Visible And optdjtype_ydd.Checked Then Find_sp("sql")
    End Sub

    ''' <summary>
    ''' Same one-query rule applies to the three display options.
    ''' </summary>
    Private Sub Optdispmode_dj_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_dj.CheckedChanged
        If Me.Visible And Optdispmode_dj.Checked Then Find_sp("sql")

    End Sub

    Private Sub Optdispmode_mx_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible And Optdispmode_mx.Checked Then Find_sp("sql")
    End Sub
    Private Sub Optdispmode_tj_CheckedChanged(sender As Object, e As EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible And Optdispmode_tj.Checked Then Find_sp("sql")
    End Sub

    ''' <summary>
    ''' Always deletes with the pending type Pd_ydd; the button is visible only when the type is not
    ''' Pd_zsd. When Select_Dgv_Rows returns False, nothing is deleted and a prompt is shown.
    ''' </summary>
    Private Sub btndelydd_Click(sender As Object, e As EventArgs) Handles btndelydd.Click

        If Not Check_Btn_Allow() Then Exit Sub
        If MsgBox("您确认要删除这些选中的单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim Dgv_Del_Rows() As String = {}
        If Select_Dgv_Rows(DGV, "单据编号", Dgv_Del_Rows, False, False, True, False) Then


            Del_YWDJ(YwDj_Type.Pd_ydd, Dgv_Del_Rows, True, "", True)
            CLass_Dgv.OC_Dgv_XH_rewrite()
            MsgBox("删除操作完成！", MsgBoxStyle.Information)
            Find_sp("sql")
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品")
        End If
    End Sub

    ''' <summary>
    ''' Needs a valid picked row and a date that passes Check_JZ_Date; frmkcpd is created with True
    ''' only to run Dj_CXZF, then disposed. The grid refreshes only when that call returns True.
    ''' </summary>
    Private Sub btndj_cxzf_Click(sender As Object, e As EventArgs) Handles btndj_cxzf.Click
        If Not Check_Btn_Allow() Then Exit Sub
        If Not Ret_djbh() Then Exit Sub
        If Not Check_JZ_Date(Select_rq(0)) Then Exit Sub
        Dim frm_kcpd_zs As New frmkcpd(True)
        If frm_kcpd_zs Is Nothing OrElse frm_kcpd_zs.IsDisposed Then
            Exit Sub
        End If
        If frm_kcpd_zs.Dj_CXZF(Select_djbh(0)) Then Find_sp("sql")
        frm_kcpd_zs.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as undo-void, using Dj_ZF.
    ''' </summary>
    Private Sub btndj_zf_Click(sender As Object, e As EventArgs) Handles btndj_zf.Click
        If Not Check_Btn_Allow() Then Exit Sub
        If Not Ret_djbh() Then Exit Sub
        If Not Check_JZ_Date(Select_rq(0)) Then Exit Sub
        Dim frm_kcpd_zs As New frmkcpd(True)
        If frm_kcpd_zs Is Nothing OrElse frm_kcpd_zs.IsDisposed Then
            Exit Sub
        End If
        If frm_kcpd_zs.Dj_ZF(Select_djbh(0)) Then Find_sp("sql")
        frm_kcpd_zs.Dispose()
    End Sub


    ''' <summary>
    ''' One key per layout so each layout keeps its own column and print settings; returns "" when
    ''' no display option is checked.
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
    ''' The per-bkid layout has no document numbers, so row-based actions stop here.
    ''' </summary>
    Private Function Check_Btn_Allow() As Boolean
        If Optdispmode_tj.Checked Then
            System.Windows.Forms.MessageBox.Show("当前是在商品汇总方式，不可以做此项操作！")
            Return False
        End If
        Return True
    End Function

    Private Sub btnprn_mult_Click(sender As Object, e As EventArgs) Handles btnprn_mult.Click
        Dim frmprndj_mult As New Frmprndj_mult()
        frmprndj_mult.ShowDialog()
        frmprndj_mult.Dispose()
    End Sub

    ''' <summary>
    ''' If Load_dj_bz returns False the dialog is disposed without being shown; the grid refreshes
    ''' only after OK.
    ''' </summary>
    Private Sub btnchgbz_Click(sender As Object, e As EventArgs) Handles btnchgbz.Click
        If Not Check_Btn_Allow() Then Exit Sub
        If Not Ret_djbh() Then Exit Sub
        If Not Check_JZ_Date(Select_rq(0)) Then Exit Sub

        Dim F_frm_input_chg_bz As New frminput_chg_bz()
        If Not F_frm_input_chg_bz.Load_dj_bz(Select_djbh(0), Cur_Find_DJ_TYPE) Then
            F_frm_input_chg_bz.Dispose()
            Exit Sub
        End If
        If F_frm_input_chg_bz.ShowDialog = Windows.Forms.DialogResult.OK Then Find_sp("sql")
        F_frm_input_chg_bz.Dispose()

    End Sub

    ''' <summary>
    ''' Selected numbers go to Frmdjsh with the formal type as target; the search reruns only if
    ''' that dialog returns OK.
    ''' </summary>
    Private Sub BtnDjsh_Click(sender As Object, e As EventArgs) Handles BtnDjsh.Click
        If Not Check_Btn_Allow() Then Exit Sub
        Dim Selected_djbh() As String = {}
        If Select_Dgv_Rows(DGV, "单据编号", Selected_djbh, False, False, True, False) Then

            Dim F As New Frmdjsh(YwDj_Type.Pd_zsd, Selected_djbh)
            If F.ShowDialog() = DialogResult.OK Then
                Find_sp("sql")

            End If
            F.Dispose()

        Else
            MsgBox("您还没有选中单据，请点击表格选择单据")
        End If
    End Sub


    ''' <summary>
    ''' Right-click passes the current type so the context actions match the table shown.
    ''' </summary>
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, Cur_Find_DJ_TYPE)
        End If
    End Sub

    ''' <summary>
    ''' Merge works only in the document layout, where each row is one document with its 仓库.
    ''' </summary>
    Private Sub btndjhb_Click(sender As Object, e As EventArgs) Handles btndjhb.Click

        If Optdispmode_dj.Checked = False Then
            System.Windows.Forms.MessageBox.Show("显示方式是:单据，才可以做此项操作！")
            Ret_djbh()
            Exit Sub
        End If
        Try
            Dim sqlreader As System.Data.OleDb.OleDbDataReader = Nothing
            Dim F_New_kcpd_ydd_str As String = ""
            If Windows.Forms.MessageBox.Show("你确认要将表格中选中的单据合并为一张单据?" & vbCrLf & vbCrLf &
                "只会合并仓库相同的待审核单据" + vbCrLf +
                 "如果多张单据中有相同的商品,则数量会相加合并为一行" _
                 , "合并", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
            Dim ck = ""
            ' SelectedRows counts whole rows, so cells selected without their row do not count.
            If DGV.SelectedRows.Count <= 1 Then
                Windows.Forms.MessageBox.Show("至少要选择表格中的两个单据才可以合并!")
                Exit Sub
            Else
                Dim djbh() As String = Nothing
                Dim djbh_count As Integer = -1
                ' The first row sets the warehouse; any later row with another value stops the
                ' merge before anything is written. Rows with an empty 单据编号 are skipped.
                For Each r As DataGridViewRow In DGV.SelectedRows
                    If ck = "" Then
                        ck = r.Cells("仓库").Value.ToString
                    Else
                        If ck <> r.Cells("仓库").Value.ToString Then
                            System.Windows.Forms.MessageBox.Show("只可以合并仓库是相同的单据!")
                            Exit Sub
                        End If
                    End If
                    If Not r.Cells("单据编号").Value.ToString = "" Then
                        djbh_count += 1
                        ReDim Preserve djbh(djbh_count)
                        djbh(djbh_count) = r.Cells("单据编号").Value.ToString
                    End If
                Next
                ' djbh_count is the last index, so <= 0 means fewer than two usable numbers.
                If djbh_count <= 0 Then
                    Windows.Forms.MessageBox.Show("至少要选择表格中的两个单据才可以合并!")
                    Exit Sub
                Else
                    Dim djbh_in_str As String = ""
                    ' Builds the quoted IN list: numbers A1 and B2 give 'A1','B2' once Trim
                    ' removes the trailing comma.
                    For i As Integer = 0 To djbh_count
                        djbh_in_str = djbh_in_str & "'" & djbh(i).Replace("'", "''") & "',"
                    Next
                    djbh_in_str = djbh_in_str.Trim(",")
                    Dim djbh_in_str_out_min As String = ""
                    For i As Integer = 1 To djbh_count
                        djbh_in_str_out_min = djbh_in_str_out_min & "'" & djbh(i) & "',"
                    Next
                    djbh_in_str_out_min = djbh_in_str_out_min.Trim(",")
                    If Not IsNothing(sqlreader) Then sqlreader.Close()
                    If hbdj_creat_new_dj(ck, djbh, djbh_in_str) Then
                        Find_sp("sql")

                    End If
                End If
            End If
        Catch ex As Exception
            Windows.Forms.MessageBox.Show("单据合并失败!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the summed lines of the listed documents from 盘点待审核单, keeps one entry per bkid with
    ''' its counted quantity, and writes a new pending document whose lines use current values from
    ''' Class_SP. Returns False on any failure; errors are shown here, not thrown.
    ''' </summary>
    Private Function hbdj_creat_new_dj(ByVal ck As String, ByVal djbh() As String, ByVal djbh_str As String) As Boolean
        Dim sqlreader As System.Data.OleDb.OleDbDataReader = Nothing
        Try
            Dim bkids() As Int64 = Nothing
            Dim pdsl_tmp() As Decimal = Nothing
            Dim pdmy_tmp() As Decimal = Nothing
            Dim pdsy_tmp() As Decimal = Nothing
            Dim yksl_tmp() As Decimal = Nothing
            Dim ykmy_tmp() As Decimal = Nothing
            Dim yksy_tmp() As Decimal = Nothing
            Dim bkids_find_i As Integer = -1
            Dim SqlStr As String = ""

            '提供一个不同bkid的不同单据编号的列表   
            '新建一张待审核单  输入这些bkid  求出这些bkid的盘点数量  盘点码洋 盘点实洋

            Dim hjpdsl_all As Decimal = 0
            Dim hjpdmy_all As Decimal = 0
            Dim hjpdsy_all As Decimal = 0
            Dim hjpdqsl_all As Decimal = 0
            Dim hjpdqmy_all As Decimal = 0
            Dim hjpdqsy_all As Decimal = 0
            Dim hjyksl_all As Decimal = 0
            Dim hjykmy_all As Decimal = 0
            Dim hjyksy_all As Decimal = 0

            ' Grouping by bkid gives one row per product across all listed documents, e.g. 3 in
            ' one document and 4 in another read back as pdsl 7.
            SqlStr = "select bkid, sum(盘点数量) as pdsl, sum(盘点码洋) as pdmy, sum(盘点实洋) as pdsy, sum(盈亏数量) as yksl, sum(盈亏码洋) as ykmy, sum(盈亏实洋) as yksy  "
            SqlStr = SqlStr & " from 盘点待审核单 where 单据编号 in (" & djbh_str & ") group by bkid"
            If Not IsNothing(sqlreader) Then sqlreader.Close()
            CNmain.RunSql(SqlStr, sqlreader)
            ' The arrays grow by one per row; a null sum cannot be stored in a Decimal array, so
            ' it raises an error handled by the Catch below.
            Do While sqlreader.Read()
                bkids_find_i += 1
                ReDim Preserve bkids(bkids_find_i)
                bkids(bkids_find_i) = sqlreader("bkid")

                ReDim Preserve pdsl_tmp(bkids_find_i)
                pdsl_tmp(bkids_find_i) = sqlreader("pdsl")
                ReDim Preserve pdmy_tmp(bkids_find_i)
                pdmy_tmp(bkids_find_i) = sqlreader("pdmy")
                ReDim Preserve pdsy_tmp(bkids_find_i)
                pdsy_tmp(bkids_find_i) = sqlreader("pdsy")
                ReDim Preserve yksl_tmp(bkids_find_i)
                yksl_tmp(bkids_find_i) = sqlreader("yksl")
                ReDim Preserve ykmy_tmp(bkids_find_i)
                ykmy_tmp(bkids_find_i) = sqlreader("ykmy")
                ReDim Preserve yksy_tmp(bkids_find_i)
                yksy_tmp(bkids_find_i) = sqlreader("yksy")


            Loop
            Dim sp_obj As New Class_SP
            Dim pd_bkids() As Int64 = Nothing
            Dim pd_pdsl() As Decimal = Nothing
            Dim pd_pdqsl() As Decimal = Nothing
            Dim pd_cbdj() As Decimal = Nothing
            Dim pd_ckdj() As Decimal = Nothing
            Dim pd_old_bkids_find_i As Integer = -1
            ' Each new bkid gets its pre-count quantity from Get_SP_KCSL for the merge warehouse,
            ' plus Get_Sp_CBDj and Get_Sp_Dj prices; a repeated bkid only adds its quantity.
            For i As Integer = 0 To bkids_find_i
                Dim bkid_find_flg As Boolean = False
                For j As Integer = 0 To pd_old_bkids_find_i
                    If pd_bkids(j) = bkids(i) Then
                        bkid_find_flg = True
                        pd_pdsl(j) += pdsl_tmp(i) '如果找到相同的bkid就把他的数量加起来
                    End If
                Next
                If Not bkid_find_flg Then
                    pd_old_bkids_find_i += 1
                    ReDim Preserve pd_bkids(pd_old_bkids_find_i)
                    ReDim Preserve pd_pdsl(pd_old_bkids_find_i)
                    ReDim Preserve pd_pdqsl(pd_old_bkids_find_i)
                    ReDim Preserve pd_cbdj(pd_old_bkids_find_i)
                    ReDim Preserve pd_ckdj(pd_old_bkids_find_i)
                    pd_bkids(pd_old_bkids_find_i) = bkids(i)
                    pd_pdsl(pd_old_bkids_find_i) = pdsl_tmp(i)
                    pd_pdqsl(pd_old_bkids_find_i) = sp_obj.Get_SP_KCSL(pd_bkids(pd_old_bkids_find_i), ck)
                    pd_cbdj(pd_old_bkids_find_i) = sp_obj.Get_Sp_CBDj(pd_bkids(pd_old_bkids_find_i))
                    pd_ckdj(pd_old_bkids_find_i) = sp_obj.Get_Sp_Dj(pd_bkids(pd_old_bkids_find_i))


                End If
            Next
            ' Header totals are recomputed from these values, not copied from the sums read above.
            ' Example: quantity 5, pre-count 3, Get_Sp_Dj 20, Get_Sp_CBDj 12 add 5, 100, 60 to the
            ' counted totals and 3, 60, 36 to the pre-count totals.
            For i As Integer = 0 To pd_old_bkids_find_i

                hjpdsl_all += pd_pdsl(i)
                hjpdmy_all += pd_pdsl(i) * pd_ckdj(i)
                hjpdsy_all += pd_pdsl(i) * pd_cbdj(i)

                hjpdqsl_all += pd_pdqsl(i)
                hjpdqmy_all += pd_pdqsl(i) * pd_ckdj(i)
                hjpdqsy_all += pd_pdqsl(i) * pd_cbdj(i)

            Next
            ' Differences are counted minus pre-count; with the example numbers that gives 2, 40
            ' and 24.
            hjyksl_all = hjpdsl_all - hjpdqsl_all
            hjykmy_all = hjpdmy_all - hjpdqmy_all
            hjyksy_all = hjpdsy_all - hjpdqsy_all

            Dim Dj_Type_Str As String = Mdl_全局变量.YwDj_Type.Pd_ydd
            ' One number and one timestamp are taken before the loop so every line belongs to the
            ' same new document.
            Dim New_Djbh As String = GetORSet_New_Djbh(Dj_Type_Str, True, True)

            Dim New_Rq As Date = Now

            Dim tmp_pddj_obj As MyDJ.Mdl_金额_收款单_付款单._DJStruct_PDD

            '盘点单就是一个库存仓库 一个信息  建立一个盘点待审核单
            For i As Integer = 0 To pd_old_bkids_find_i
                ' Each PDD_ADD call carries the full header values plus one product line; header
                ' fields repeat unchanged on every pass.
                tmp_pddj_obj.djbh = New_Djbh
                tmp_pddj_obj.Djzt = Mdl_全局变量.YwDj_Zt.YXDJ
                tmp_pddj_obj.Rq = New_Rq
                tmp_pddj_obj.Ck = ck
                Dim New_pdjbz As String = "盘点"
                tmp_pddj_obj.PD_MODE = New_pdjbz
                tmp_pddj_obj.Gh = Mdl_全局变量.OC_Curr_Gh
                tmp_pddj_obj.StoreName = Mdl_全局变量.OC_Curr_StoreName
                tmp_pddj_obj.Hjsl = hjpdsl_all
                tmp_pddj_obj.Hjmy = hjpdmy_all
                tmp_pddj_obj.Hjsy = hjpdsy_all
                tmp_pddj_obj.HjPdqsl = hjpdqsl_all
                tmp_pddj_obj.HjPdqmy = hjpdqmy_all
                tmp_pddj_obj.HjPdqsy = hjpdqsy_all
                tmp_pddj_obj.HjYksl = hjyksl_all
                tmp_pddj_obj.HjYkmy = hjykmy_all
                tmp_pddj_obj.HjYksy = hjyksy_all

                ' The note lists the source numbers with quotes stripped, e.g. 'A1','B2' becomes
                ' A1,B2.
                tmp_pddj_obj.DjBz = "单据合并:" & djbh_str.Replace("'", "")
                tmp_pddj_obj.Jqbh = OC_Curr_jqbh


                tmp_pddj_obj.Bkid = pd_bkids(i)
                tmp_pddj_obj.Cbdj = pd_cbdj(i)
                tmp_pddj_obj.sl = pd_pdsl(i)
                ' Line amounts follow the same formulas as the totals: quantity times Get_Sp_Dj
                ' for 码洋, times Cbdj for 实洋.
                tmp_pddj_obj.pdmy = tmp_pddj_obj.sl * pd_ckdj(i)
                tmp_pddj_obj.pdsy = tmp_pddj_obj.sl * tmp_pddj_obj.Cbdj
                tmp_pddj_obj.Pdqsl = pd_pdqsl(i)
                tmp_pddj_obj.Pdqmy = tmp_pddj_obj.Pdqsl * pd_ckdj(i)
                tmp_pddj_obj.Pdqsy = tmp_pddj_obj.Pdqsl * tmp_pddj_obj.Cbdj
                tmp_pddj_obj.Yksl = tmp_pddj_obj.sl - tmp_pddj_obj.Pdqsl
                tmp_pddj_obj.Ykmy = tmp_pddj_obj.Yksl * pd_ckdj(i)
                tmp_pddj_obj.Yksy = tmp_pddj_obj.Yksl * tmp_pddj_obj.Cbdj

                tmp_pddj_obj.bz = ""
                ' A failed PDD_ADD returns False at once; no further lines are added and no
                ' success message is shown.
                If Not PDD_ADD(tmp_pddj_obj, Dj_Type_Str) Then
                    Return False
                End If

            Next
            ' If the grouped query returned no rows, the loop adds nothing and this message still
            ' shows the new number.
            System.Windows.Forms.MessageBox.Show("单据合并成功!" & vbCrLf & "新生成的待审核盘点单号:" & New_Djbh)
     
            Return True


        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("合并失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            ' The reader is closed on every path, including the early Return False.
            If Not IsNothing(sqlreader) Then sqlreader.Close()
        End Try
    End Function


End Class
