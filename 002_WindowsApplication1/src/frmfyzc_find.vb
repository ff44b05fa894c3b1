' Searches expense-payment records in the 费用支出 table and shows them in the DGV grid in one of
' three modes: one row per document, one row per detail line, or amount totals per expense
' category. Find_sp chooses the mode. Each Find_sp_* method builds a SQL string from the same
' filter controls, runs it through CNmain.RunSql, and passes the reader to the shared CLass_Dgv
' helper. That helper fills a fresh DataTable, appends a sum row and binds the table to the grid.
' The view and delete actions read the current grid row, and Ret_djbh stores its document number
' and date in Select_djbh and Select_rq before a delete. Option Compare Text makes the string
' comparisons in this class case-insensitive, including the checks against placeholder texts such
' as "所有门店".
Option Compare Text
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.OEM_NORLEREL
Imports WindowsApplication1.MyDJ
Public Class frmfyzc_find
    ''' <summary>
    ''' The one helper instance is reconfigured by each query and is also sent the grid's header
    ''' clicks, so it always holds the settings of the mode that filled the grid last.
    ''' </summary>
    Dim CLass_Dgv As New WindowsApplication1.Class_SQLRD_DT_DGV
    Dim SqlStr As String
    ''' <summary>
    ''' Each query assigns a new table here before giving it to CLass_Dgv.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Ret_djbh sets these to one-element arrays, and BtnDel_Click reads element 0 right
    ''' afterwards.
    ''' </summary>
    Public Select_djbh() As String
    Dim Select_rq() As Date

    ''' <summary>
    ''' If the view permission check fails, Close is called right after the designer controls are
    ''' built, before the form is shown.
    ''' </summary>
    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        If OC_Check_Ygqx("费用支出_查看", True, "") = False Then
            Me.Close()
        Else

        End If
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub
    ''' <summary>
    ''' Only fills the filter controls and the default date range; no query runs until the user
    ''' searches or switches mode.
    ''' </summary>
    Private Sub me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbLb.fill_data("费用", False)
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_JSFS(cmbjsfs, "", True)
        Fill_Yggh(cmbjsr)
        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_Ywdjbz(cmbdjbz)
        Uc_kh1.Fill_Val(False, Nothing)
        Uc_Gys1.Fill_Val(False, Nothing)

    End Sub
  


    ''' <summary>
    ''' The print designer gets the grid, a layout key built from the form and grid names, and the
    ''' date range as header text.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "费用支出", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text) '打印设计窗体
        If F Is Nothing OrElse F.IsDisposed = True Then Exit Sub '如果窗体没有实例跳出  
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button being unchecked as well as on the one being checked, so
    ''' testing Checked runs a single query per switch; the Visible test keeps it from querying
    ''' while the form is still being set up.
    ''' </summary>
    Private Sub Optdispmode_dj_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_dj.CheckedChanged
        If Me.Visible = True And Optdispmode_dj.Checked = True Then
            Find_sp()
        End If
    End Sub

    Private Sub Optdispmode_mx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_mx.CheckedChanged
        If Me.Visible = True And Optdispmode_mx.Checked = True Then
            Find_sp()
        End If
    End Sub

    Private Sub Optdispmode_tj_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdispmode_tj.CheckedChanged
        If Me.Visible = True And Optdispmode_tj.Checked = True Then
            Find_sp()
        End If
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    ''' <summary>
    ''' Runs only the checked display mode; if no mode button is checked, nothing is queried.
    ''' </summary>
    Public Sub Find_sp()
        ' When this check returns False, no query is made at all.
        If QEM_NORLEREL_msf_no_dispdata("qtsr") = False Then Exit Sub
        If Optdispmode_dj.Checked = True Then Find_sp_hz()
        If Optdispmode_mx.Checked = True Then Find_sp_mx()
        If Optdispmode_tj.Checked = True Then Find_sp_tj()
    End Sub
    ''' <summary>
    ''' Document mode: one row per document, with totals for the four money columns.
    ''' </summary>
    Public Sub Find_sp_hz()
        Dim SQLreader As OleDb.OleDbDataReader '读取数据时的阅读器
        ' These column names go to T_Sumcol_hjcols as the columns summed in the appended sum row;
        ' the detail and category modes sum only 金额.
        Dim Strarr(3) As String '需要加总的单元的列名
        Strarr(0) = "合计金额"
        Strarr(1) = "已付款"
        Strarr(2) = "去零"
        Strarr(3) = "应付款"

        Dim Sumcol_Text As String = "结算方式"
        Dim Sumcol_hjalign As String = "" '指定加总行的汇总文字在第几列显示
        SQLreader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Exit Sub inside Try still runs Finally, so the wait cursor is reset and
            ' Prompt_Proc_Close is called even though the prompt was never shown.
            If chkjs_end.Checked = False And chkjs_nojq.Checked = False Then
                MessageBox.Show("结清状态至少选择一种！")
                Exit Sub
            End If
            ' The detail mode reads 费用类别/摘要/金额 per line from this same table, so DISTINCT over
            ' header-only columns collapses a document's lines into one row when their header
            ' values match.
            SqlStr = "select distinct 日期,单据编号, 单位类型,单位类型_单位编号 as 单位编号, 结算方式,合计金额,已付款,去零,应付款,发票单号,经手人,制单人,门店名称,机器编号,单据备注" _
            & " from 费用支出"
            ' BETWEEN includes both ends; both bounds are formatted with OC_format_DateTime, so
            ' the pickers' time parts count too.
            SqlStr &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' An empty text or the "all" placeholder adds no filter; single quotes are doubled, so
            ' a value like O'Neil becomes 'O''Neil' in the SQL.
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then SqlStr &= " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            ' LIKE with % on both sides matches the typed text anywhere in the document number;
            ' the invoice number and remark filters work the same way.
            If Txtdjbh.Text <> "" Then SqlStr = SqlStr + " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            If txtfpdh.Text <> "" Then SqlStr = SqlStr + " and [发票单号] like '%" & Replace(txtfpdh.Text, "'", "''") & "%'"
            If cmbjsr.Text <> "" Then SqlStr = SqlStr + " and 经手人 ='" & Replace(cmbjsr.Text, "'", "''") & "'"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then SqlStr = SqlStr + " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
           
            ' The all-types option adds no condition; the customer and supplier options also
            ' filter by a unit code, but only when their picker returns a non-empty code.
            If Optdwtype_gs.Checked = True Then SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gs & "'"
            If Optdwtype_kh.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Kh & "'"
                If Uc_kh1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Replace(Uc_kh1.GetBh(), "'", "''") & "'"
            End If
            If Optdwtype_gys.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gys & "'"
                If Uc_Gys1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Replace(Uc_Gys1.GetBh(), "'", "''") & "'"
            End If
            If cmbdjbz.Text <> "" Then SqlStr = SqlStr + " and 单据备注 like  '%" & Replace(cmbdjbz.Text, "'", "''") & "%'"
            ' Both boxes checked adds no condition. Only "settled" gives 应付款=0 and only
            ' "unsettled" gives 应付款<>0; for example, a document with 应付款 = 25.5 appears only under
            ' unsettled.
            If chkjs_end.Checked = True And chkjs_nojq.Checked = True Then
            ElseIf chkjs_end.Checked = True Then
                SqlStr = SqlStr & " and 应付款=0"
            ElseIf chkjs_nojq.Checked = True Then
                SqlStr = SqlStr & " and 应付款<>0"
            End If
            ' OC_Get_lb_Son's result is pasted straight into IN ( ), so it must return a SQL value
            ' list; the chosen category and whatever it returns are matched.
            If CmbLb.Text <> "" Then SqlStr = SqlStr + " and [费用类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "费用") & ")"
            SqlStr = SqlStr & " order by 日期 "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' RunSql receives the reader by reference and leaves it open for CLass_Dgv to consume.
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            ' All T_ properties must be set before OC_SQLreader_fill_DT. The sum row is added to
            ' the table before OC_Dt_To_Dgv binds it, so the grid shows it.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Strarr
            CLass_Dgv.T_Add_NO = True '第一列加上“序号”
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "") '加仓项、仓库项
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找费用支出出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed here whether filling succeeded, failed or never started.
            If IsNothing(SQLreader) = False Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try


    End Sub
    ''' <summary>
    ''' Detail mode: one row per stored line, with no DISTINCT, and only 金额 summed.
    ''' </summary>
    Public Sub Find_sp_mx()
        Dim SQLreader As OleDb.OleDbDataReader '读取数据时的阅读器
        Dim Strarr(0) As String '需要加总的单元的列名
        Strarr(0) = "金额"
        Dim Sumcol_Text As String = "费用类别"
        Dim Sumcol_hjalign As String = "" '指定加总行的汇总文字在第几列显示
        SQLreader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            If chkjs_end.Checked = False And chkjs_nojq.Checked = False Then
                MessageBox.Show("结清状态至少选择一种！")
                Exit Sub
            End If
            ' The filters match the document mode except for their order, so both modes show the
            ' same documents for the same settings.
            SqlStr = "select   日期,单据编号, 单位类型,单位类型_单位编号 as 单位编号 ,费用类别,摘要,金额 from 费用支出"
            SqlStr &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then SqlStr &= " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            If Txtdjbh.Text <> "" Then SqlStr = SqlStr + " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            If txtfpdh.Text <> "" Then SqlStr = SqlStr + " and [发票单号] like '%" & Replace(txtfpdh.Text, "'", "''") & "%'"
            If cmbjsr.Text <> "" Then SqlStr = SqlStr + " and 经手人 ='" & Replace(cmbjsr.Text, "'", "''") & "'"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then SqlStr = SqlStr + " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
          
            If cmbdjbz.Text <> "" Then SqlStr = SqlStr + " and 单据备注 like  '%" & Replace(cmbdjbz.Text, "'", "''") & "%'"
            If Optdwtype_gs.Checked = True Then SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gs & "'"
            If Optdwtype_kh.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Kh & "'"
                If Uc_kh1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Replace(Uc_kh1.GetBh(), "'", "''") & "'"
            End If
            If Optdwtype_gys.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gys & "'"
                If Uc_Gys1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Replace(Uc_Gys1.GetBh(), "'", "''") & "'"
            End If
            ' Same settled/unsettled rule as in the document mode.
            If chkjs_end.Checked = True And chkjs_nojq.Checked = True Then
            ElseIf chkjs_end.Checked = True Then
                SqlStr = SqlStr & " and 应付款=0"
            ElseIf chkjs_nojq.Checked = True Then
                SqlStr = SqlStr & " and 应付款<>0"
            End If
            If CmbLb.Text <> "" Then SqlStr = SqlStr + " and [费用类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "费用") & ")"
            SqlStr = SqlStr & " order by 日期 "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Strarr
            CLass_Dgv.T_Add_NO = True '第一列加上“序号”
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "") '加仓项、仓库项
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找费用支出出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(SQLreader) = False Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try


    End Sub
    ''' <summary>
    ''' Category mode: one row per expense category. The result has no 单据编号 or 日期 columns, so
    ''' Check_Btn_Allow blocks view and delete here.
    ''' </summary>
    Public Sub Find_sp_tj()
        Dim SQLreader As OleDb.OleDbDataReader '读取数据时的阅读器
     
        Dim Strarr(0) As String '需要加总的单元的列名
        Strarr(0) = "金额"
        Dim Sumcol_Text As String = "费用类别"
        Dim Sumcol_hjalign As String = "" '指定加总行的汇总文字在第几列显示
        SQLreader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            If chkjs_end.Checked = False And chkjs_nojq.Checked = False Then
                MessageBox.Show("结清状态至少选择一种！")
                Exit Sub
            End If
            ' Example: lines of 100 and 50 in category A and 30 in category B give rows A = 150
            ' and B = 30, and the sum row shows 180.
            SqlStr = "select   费用类别, sum(金额) as 金额 from 费用支出"
            SqlStr &= " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If cmbjsfs.Text <> "" And cmbjsfs.Text <> "所有结算方式" Then SqlStr &= " and [结算方式] = '" & Replace(cmbjsfs.Text, "'", "''") & "'"
            If Txtdjbh.Text <> "" Then SqlStr = SqlStr + " and [单据编号] like '%" & Replace(Txtdjbh.Text, "'", "''") & "%'"
            If txtfpdh.Text <> "" Then SqlStr = SqlStr + " and [发票单号] like '%" & Replace(txtfpdh.Text, "'", "''") & "%'"
            If cmbjsr.Text <> "" Then SqlStr = SqlStr + " and 经手人 ='" & Replace(cmbjsr.Text, "'", "''") & "'"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then SqlStr = SqlStr + " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            If cmbdjbz.Text <> "" Then SqlStr = SqlStr + " and 单据备注 like  '%" & Replace(cmbdjbz.Text, "'", "''") & "%'"
            If Optdwtype_gs.Checked = True Then SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gs & "'"
            If Optdwtype_kh.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Kh & "'"
                If Uc_kh1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Replace(Uc_kh1.GetBh(), "'", "''") & "'"
            End If
            If Optdwtype_gys.Checked = True Then
                SqlStr = SqlStr + " and 单位类型 ='" & YwDj_DwType.Gys & "'"
                If Uc_Gys1.GetBh() <> "" Then SqlStr = SqlStr + " and 单位类型_单位编号 ='" & Replace(Uc_Gys1.GetBh(), "'", "''") & "'"
            End If
            If chkjs_end.Checked = True And chkjs_nojq.Checked = True Then
            ElseIf chkjs_end.Checked = True Then
                SqlStr = SqlStr & " and 应付款=0"
            ElseIf chkjs_nojq.Checked = True Then
                SqlStr = SqlStr & " and 应付款<>0"
            End If
            If CmbLb.Text <> "" Then SqlStr = SqlStr + " and [费用类别] in ( " & OC_Get_lb_Son(CmbLb.Text, "费用") & ")"
            ' GROUP BY replaces ORDER BY here, so the category rows are not given an explicit
            ' order.
            SqlStr = SqlStr & " group by 费用类别"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)

            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = SQLreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Strarr
            CLass_Dgv.T_Add_NO = True '第一列加上“序号”
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "") '加仓项、仓库项
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("查找费用支出出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(SQLreader) = False Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try


    End Sub

    ''' <summary>
    ''' Header clicks go to the same helper that filled the grid, with the clicked column index.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the column settings dialog at the mouse position, for this form's grid.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim F As New frmDgvMenu(Me, DGV, "", Nothing, Nothing) '由子窗体传回父窗体设置字段
        F.Left = MousePosition.X : F.Top = MousePosition.Y '设置窗体位置
        F.ShowDialog()
        F.Dispose()
    End Sub
    ''' <summary>
    ''' Rows in category mode carry no document number, so any action that needs one is refused
    ''' while that mode is active.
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
    ''' Runs for both the button and a double-click on the grid. It passes the current row's 单据编号
    ''' with the Fyzc type to Chg_YWDJ.
    ''' </summary>
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click, DGV.DoubleClick
        If Check_Btn_Allow() = False Then Exit Sub
        Dim Djbh As String = ""
        If IsNothing(DGV.CurrentRow) = True Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        Djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        Chg_YWDJ(YwDj_Type.Fyzc, Djbh)
    End Sub
    ''' <summary>
    ''' Resets the selection first, so a failed check never leaves a previous row's number in
    ''' Select_djbh.
    ''' </summary>
    Private Function Ret_djbh() As Boolean
        ReDim Select_djbh(0) : Select_djbh(0) = ""
        If DGV.CurrentRow Is Nothing Then '检查点击区域
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        ' A row whose 日期 cell is not a date is rejected without a message, and Select_rq keeps its
        ' previous contents.
        If IsDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value) = False Then Return False
        ReDim Select_djbh(0)
        Select_djbh(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        ReDim Select_rq(0)
        Select_rq(0) = CDate(DGV.Rows(DGV.CurrentRow.Index).Cells("日期").Value)
        ' Select_rq is filled before this check, so it may hold a date even when False is
        ' returned.
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Order: delete permission, mode check, selected row, posting-date check on that row's date,
    ''' user confirmation, and finally FYZCD_DEL. The grid is re-queried only when the delete
    ''' returns True.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If OC_Check_Ygqx("费用支出_删除", True, "") = False Then Exit Sub
        If Check_Btn_Allow() = False Then Exit Sub
        If Ret_djbh() = False Then Exit Sub
        If Check_JZ_Date(Select_rq(0)) = False Then Exit Sub '是否已做帐

        If MessageBox.Show("您确认要删除单据:" & Select_djbh(0) & " 吗?" & vbCrLf & "注:相关的金额会被撤消！", "删除", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        If FYZCD_DEL(Select_djbh(0)) = True Then Find_sp()

    End Sub

    ''' <summary>
    ''' Right-clicks are passed to proc_dgv_mouse_right with the screen mouse position and the Fyzc
    ''' document type.
    ''' </summary>
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, YwDj_Type.Fyzc)
        End If
    End Sub

    ''' <summary>
    ''' Shows the 费用 category tree with editing off. Only an OK result copies the chosen node's text
    ''' into CmbLb, which every query then expands into the IN filter.
    ''' </summary>
    Private Sub BtnSelectLb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectLb.Click
        Dim F As New frmlb
        If F Is Nothing OrElse F.IsDisposed = True Then Exit Sub '如果窗体没有实例跳出  
        F.Set_Item_Type = "费用"
        F.Allow_Edit = False '不允许修改类别
        If F.ShowDialog() = Windows.Forms.DialogResult.OK Then CmbLb.Text = F.Get_SelectNode_Text
        F.Dispose()
    End Sub

    ''' <summary>
    ''' One handler serves all four unit-type options. Only the picker that matches the checked
    ''' option is shown, and none for the all or company options.
    ''' </summary>
    Private Sub Optdwtype_kh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Optdwtype_kh.CheckedChanged, Optdwtype_gys.CheckedChanged, Optdwtype_gs.CheckedChanged, Optdwtype_all.CheckedChanged
        If Optdwtype_gs.Checked = True Or Optdwtype_all.Checked = True Then
            Uc_kh1.Visible = False
            Uc_Gys1.Visible = False
        End If
        If Optdwtype_gys.Checked = True Then
            Uc_Gys1.Visible = True : Uc_kh1.Visible = False
        End If
        If Optdwtype_kh.Checked = True Then
            Uc_kh1.Visible = True : Uc_Gys1.Visible = False
        End If
    End Sub

   
End Class
