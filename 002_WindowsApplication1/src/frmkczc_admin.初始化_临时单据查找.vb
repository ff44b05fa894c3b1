' Lets the user browse stock-transfer documents on four tabs: temporary documents awaiting
' approval, documents sent out, documents received, and all documents. The constructor checks
' permissions, seeds each tab's dates and filter lists, disables buttons the user lacks rights
' for, then runs a first search on every tab. A search builds SQL from the filter controls, runs
' it through CNmain.RunSql, and passes the reader to the shared CLass_Dgv helper, which fills Dt,
' appends a sum row and binds the grid. Check_Qx and Dgv_NoJs_Row_Bkcolor then adjust the bound
' grid. Option Compare Text makes string checks such as the "所有仓库" tests case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Partial Public Class frmkczc_admin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared grid-binding helper. Each search sets its T_ properties, then calls fill, add-sum-row
    ''' and bind in that order, so the sum row is appended to data that is already loaded.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV


    Dim SP As New Class_SP
    ''' <summary>
    ''' Shared SQL buffer. Each search method rebuilds it from scratch, so its value after a call
    ''' belongs to the last search run.
    ''' </summary>
    Dim SqlStr As String = ""
    ''' <summary>
    ''' Replaced by a new DataTable on every search before it is handed to CLass_Dgv, so rows from
    ''' an earlier search never carry over.
    ''' </summary>
    Dim Dt As New DataTable

    ''' <summary>
    ''' Builds the form only when the user holds the view permission; otherwise Close is called and
    ''' none of the controls below are initialised.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        If OC_Check_Ygqx("库存转仓_查看单据", True, "") = False Then
            Close()
        Else
            ' The all-documents function button is disabled for users limited to their own store's
            ' documents.
            btnfun_all.Enabled = Not OC_Check_Ygqx("只允许修改删除自已门店的单据", False, "")

            ' Every tab gets its start and end pickers from the same two date helpers, so all four
            ' searches begin with matching ranges.
            DTPrq1_temp.Value = Get_UpMonth_First_Date000000()
            DTPrq2_temp.Value = Get_CurToday_DateAndTime235959()
            Fill_Uc_Find_windows_Sp(UC_find_windows_sp_temp)
            Fill_Ck(cmbckin_temp, YwDj_Type.Zc_zsd, True, False, False)
            ' "所有仓库" makes the temp searches skip the 转入仓库 condition, because they add it only
            ' when the text differs from this value.
            cmbckin_temp.Text = "所有仓库"

            dtpzdrq1_zc.Value = Get_UpMonth_First_Date000000()
            dtpzdrq2_zc.Value = Get_CurToday_DateAndTime235959()
            dtpshrq1_zc.Value = Get_UpMonth_First_Date000000()
            dtpshrq2_zc.Value = Get_CurToday_DateAndTime235959()
            Fill_Uc_Find_windows_Sp(UC_find_windows_sp_zc)
            ' On the sent-out tab, the source warehouse list is limited to the current store,
            ' while the destination list covers all warehouses. The received tab below mirrors
            ' this.
            Fill_CK_In_StoreName(cmbckout_zc, OC_Curr_StoreName, True)
            Fill_Ck(cmbckin_zc, YwDj_Type.Zc_zsd, True, False, False)
            cmbckin_zc.Text = "所有仓库"
            ' Receive-state filter. The sent and received tabs default to "等待接收", and the all tab
            ' defaults to "所有".
            cmbjszt_zc.Items.Clear()
            cmbjszt_zc.Items.Add("所有")
            cmbjszt_zc.Items.Add("等待接收")
            cmbjszt_zc.Items.Add("完成")
            cmbjszt_zc.Items.Add("完成_全部接收")
            cmbjszt_zc.Items.Add("完成_有拒收")
            cmbjszt_zc.Text = "等待接收"

            dtpzdrq1_zr.Value = Get_UpMonth_First_Date000000()
            dtpzdrq2_zr.Value = Get_CurToday_DateAndTime235959()
            dtpshrq1_zr.Value = Get_UpMonth_First_Date000000()
            dtpshrq2_zr.Value = Get_CurToday_DateAndTime235959()
            Fill_Uc_Find_windows_Sp(UC_find_windows_sp_zr)
            Fill_CK_In_StoreName(cmbckin_zr, OC_Curr_StoreName, True)
            Fill_Ck(cmbckout_zr, YwDj_Type.Zc_zsd, True, False, False)
            cmbckout_zr.Text = "所有仓库"
            cmbjszt_zr.Items.Clear()
            cmbjszt_zr.Items.Add("所有")
            cmbjszt_zr.Items.Add("等待接收")
            cmbjszt_zr.Items.Add("完成")
            cmbjszt_zr.Items.Add("完成_全部接收")
            cmbjszt_zr.Items.Add("完成_有拒收")
            cmbjszt_zr.Text = "等待接收"

            dtpzdrq1_all.Value = Get_UpMonth_First_Date000000()
            dtpzdrq2_all.Value = Get_CurToday_DateAndTime235959()
            dtpshrq1_all.Value = Get_UpMonth_First_Date000000()
            dtpshrq2_all.Value = Get_CurToday_DateAndTime235959()
            Fill_Uc_Find_windows_Sp(UC_find_windows_sp_all)
            Fill_Ck(cmbckin_all, YwDj_Type.Zc_zsd, True, False, False)
            Fill_Ck(cmbckout_all, YwDj_Type.Zc_zsd, True, False, False)
            cmbckin_all.Text = "所有仓库"
            cmbckout_all.Text = "所有仓库"
            cmbjszt_all.Items.Clear()
            cmbjszt_all.Items.Add("所有")
            cmbjszt_all.Items.Add("等待接收")
            cmbjszt_all.Items.Add("完成")
            cmbjszt_all.Items.Add("完成_全部接收")
            cmbjszt_all.Items.Add("完成_有拒收")
            cmbjszt_all.Text = "所有"
            chkshrq_all.Checked = True

            ' Approving a temporary document is blocked only when the user lacks all three
            ' save-as-formal permissions; holding any one of them keeps the button enabled.
            If Not OC_Check_Ygqx("库存转仓_存为正式单", False, "") And Not OC_Check_Ygqx("库存转仓_存为正式单_待收接状态", False, "") And Not OC_Check_Ygqx("库存转仓_存为正式单_已接收状态", False, "") Then
                BtnDjsh_temp.Enabled = False
            End If
            If Not OC_Check_Ygqx("库存转仓_临时单_删除", False, "") Then
                btndel_temp.Enabled = False
            End If
            If Not OC_Check_Ygqx("库存转仓_正式单_撤消为临时单", False, "") Then
                btnToTemp_zc.Enabled = False
                撤消为临时单据ToolStripMenuItem.Enabled = False
            End If
            ' Without the accept/reject right, every button and menu item that records accepted or
            ' rejected quantities is disabled together.
            If Not OC_Check_Ygqx("库存转仓_正式单_接收拒收商品", False, "") Then
                btnnojs_select_sp_zr.Enabled = False
                btnrec_select_sp_zr.Enabled = False
                btnwriteSL_zr.Enabled = False
                更改商品的转仓数拒收数ToolStripMenuItem.Enabled = False
                选中商品全部接收ToolStripMenuItem.Enabled = False
                选中商品全部拒收ToolStripMenuItem.Enabled = False
            End If
            If Not OC_Check_Ygqx("库存转仓_正式单_更改单据数量", False, "") Then
                btnchg_djsl_nojssl_zc.Enabled = False
                商品填写接收与拒收数量ToolStripMenuItem.Enabled = False
            End If

            Fill_Ywdjbz(cmbdjbz_temp)
            Fill_Ywdjbz(cmbdjbz_zc)
            Fill_Ywdjbz(cmbdjbz_zr)
            Fill_Ywdjbz(cmbdjbz_all)

            ' The temp tab starts in document mode, which routes Find_temp_sp to Find_temp_sp_hz.
            ' The other tabs start in detail mode.
            Optdispmode_temp_dj.Checked = True
            Optdispmode_zc_mx.Checked = True
            Optdispmode_zr_mx.Checked = True
            Optdispmode_all_mx.Checked = True

            ' Each initial search uses "sql", so the tab's find control supplies the extra
            ' condition. A form's Visible is False until it is shown, so at this point
            ' Find_temp_sp only sets button visibility and returns before querying.
            Find_temp_sp("sql", "")
            Find_zc_sp("sql", "")
            Find_zr_sp("sql", "")
            Find_all_sp("sql", "")
        End If
    End Sub

    ''' <summary>
    ''' Colours rows by receive state. A detail grid is recognised by 商品接收状态 and a document grid by
    ''' 单据接收状态, and each also needs its three quantity columns or the method returns. Rows in a 完成
    ''' state get a WhiteSmoke background. Other rows get White, plus the Row_Color_Fsl text colour
    ''' when the rejected amount is non-zero. For example, a row in state "等待接收" with 拒收数量 2 ends up
    ''' white with coloured text. The temp queries below select neither status column, so those
    ''' grids are left unchanged.
    ''' </summary>
    Private Sub Dgv_NoJs_Row_Bkcolor(ByRef dgv As DataGridView)
        Dim BkColor As Color = Color.WhiteSmoke
        If Check_DGV_ColName_Exist_Flag(dgv, "商品接收状态") = True Then
            If Check_DGV_ColName_Exist_Flag(dgv, "拒收数量") = False Then
                Exit Sub
            End If
            If Check_DGV_ColName_Exist_Flag(dgv, "数量") = False Then
                Exit Sub
            End If
            If Check_DGV_ColName_Exist_Flag(dgv, "接收数量") = False Then
                Exit Sub
            End If
            For Each dgvrow As DataGridViewRow In dgv.Rows
                ' A DBNull cell converts to an empty string, which matches none of the completed
                ' states and takes the Else branch.
                Dim Spjszt As String = dgvrow.Cells("商品接收状态").Value.ToString
                If Spjszt = "完成" OrElse Spjszt = "完成_全部接收" OrElse Spjszt = "完成_有拒收" Then
                    dgvrow.DefaultCellStyle.BackColor = BkColor
                Else
                    dgvrow.DefaultCellStyle.BackColor = Color.White
                    If OC_DbFiledVal_Ret_DecimalVal(dgvrow.Cells("拒收数量").Value) <> 0 Then
                        dgvrow.DefaultCellStyle.ForeColor = Row_Color_Fsl
                    End If
                End If
            Next
        Else
            If Check_DGV_ColName_Exist_Flag(dgv, "单据接收状态") = True Then
                If Check_DGV_ColName_Exist_Flag(dgv, "合计拒收数") = False Then
                    Exit Sub
                End If
                If Check_DGV_ColName_Exist_Flag(dgv, "合计数量") = False Then
                    Exit Sub
                End If
                If Check_DGV_ColName_Exist_Flag(dgv, "合计接收数") = False Then
                    Exit Sub
                End If
                For Each dgvrow As DataGridViewRow In dgv.Rows
                    Dim Djjszt As String = dgvrow.Cells("单据接收状态").Value.ToString
                    If Djjszt = "完成" OrElse Djjszt = "完成_全部接收" OrElse Djjszt = "完成_有拒收" Then
                        dgvrow.DefaultCellStyle.BackColor = BkColor
                    Else
                        dgvrow.DefaultCellStyle.BackColor = Color.White
                        If OC_DbFiledVal_Ret_DecimalVal(dgvrow.Cells("合计拒收数").Value) <> 0 Then
                            dgvrow.DefaultCellStyle.ForeColor = Row_Color_Fsl
                        End If
                    End If
                Next
            End If
        End If
    End Sub


    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
                        DGV_temp.MouseUp,
                        dgv_zc.MouseUp, dgv_zr.MouseUp,
                        dgv_all.MouseUp
        ' Right-click opens the shared context handler. The temp grid is passed as document type
        ' Zc_ydd and the other three grids as Zc_zsd.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, _
                               CStr(IIf(CType(sender, DataGridView).Name = DGV_temp.Name, _
                                   YwDj_Type.Zc_ydd, _
                                   YwDj_Type.Zc_zsd)))
        End If
    End Sub

    Dim Work_State_str As String = ""
    ''' <summary>
    ''' In "单选" mode, the three working tabs are removed and the all tab is left as a selection
    ''' list. Its pick button is shown, editing and display-mode controls are hidden, and full-row
    ''' selection is forced. Any other value only hides the pick button. The function returns True
    ''' in every case.
    ''' </summary>
    Public Function Set_Window_Work_State(_Work_State_str As String) As Boolean
        Work_State_str = _Work_State_str
        Select Case _Work_State_str
            Case "单选"
                TabControl1.TabPages.Remove(TabPage_temp)
                TabControl1.TabPages.Remove(TabPage_myzc)
                TabControl1.TabPages.Remove(TabPage_inmy)
                btnselect_djbh_all.Visible = True
                btncopydj_all.Visible = False
                btnnewadd_all.Visible = False
                btnfun_all.Visible = False
                Optdispmode_all_mx.Visible = False
                Optdispmode_all_tj.Visible = False
                dgv_all.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                TabControl1.SelectedTab = TabPage_all
                TabControl1.TabPages.Item(0).Hide()
            Case Else
                btnselect_djbh_all.Visible = False
        End Select
        Return True
    End Function


#Region "权限控制"

    ''' <summary>
    ''' Passes the cost and net-price columns (成本单价, 实洋, 合计实洋) with an empty row list to
    ''' Set_DGV_YgQx for each of the four grids. It must run after binding, because the columns
    ''' exist only then.
    ''' </summary>
    Private Sub Check_Qx()
        Dim NoCols() As String = {"成本单价", "实洋", "合计实洋"}

        Dim noRows() As String = {}

        Set_DGV_YgQx(DGV_temp, NoCols, noRows)
        Set_DGV_YgQx(DGV_temp, NoCols, noRows)

        Set_DGV_YgQx(dgv_zr, NoCols, noRows)
        Set_DGV_YgQx(dgv_zr, NoCols, noRows)

        Set_DGV_YgQx(dgv_zc, NoCols, noRows)
        Set_DGV_YgQx(dgv_zc, NoCols, noRows)

        Set_DGV_YgQx(dgv_all, NoCols, noRows)
        Set_DGV_YgQx(dgv_all, NoCols, noRows)
    End Sub

#End Region


    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Keeps the header label in step with the selected tab's caption.
        LBmain.Text = TabControl1.SelectedTab.Text
    End Sub

    Private Sub UC_find_windows_sp_temp_Resize(sender As Object, e As System.EventArgs) Handles UC_find_windows_sp_temp.Resize
        ' Sizes the filter panel to the find control's bottom edge (Top plus Height), so the panel
        ' grows with the control.
        Pan_find_temp.Height = UC_find_windows_sp_temp.Height + UC_find_windows_sp_temp.Top
    End Sub

    ''' <summary>
    ''' Resets Select_djbh to one empty element, then fills it with the current row's 单据编号. It
    ''' returns False with a message when no row is current or the number is empty, so callers must
    ''' check the result before using Select_djbh(0).
    ''' </summary>
    Private Function Ret_djbh_temp() As Boolean
        ReDim Select_djbh(0)
        Select_djbh(0) = ""
        If DGV_temp.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        ReDim Select_djbh(0)
        Select_djbh(0) = DGV_temp.Rows(DGV_temp.CurrentRow.Index).Cells("单据编号").Value.ToString
        If Select_djbh(0) = "" Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    Private Sub BtnPrn_temp_Click(sender As Object, e As System.EventArgs) Handles BtnPrn_temp.Click

        ' Prints the temp grid under the title "转仓单", with the chosen date range as the subtitle.
        ' The print form is disposed after its dialog closes.
        Dim CNNFrm As New frmprndgv(DGV_temp, Get_Tab_Dgv_Name_temp, "转仓单", "起始时间:" & DTPrq1_temp.Text & vbCrLf & "终止时间:" & DTPrq2_temp.Text)
        If CNNFrm Is Nothing OrElse CNNFrm.IsDisposed Then Exit Sub
        CNNFrm.ShowDialog()
        CNNFrm.Dispose()
    End Sub

    Private Sub BtnFind_temp_Click(sender As Object, e As System.EventArgs) Handles BtnFind_temp.Click
        Call Find_temp_sp("sql", "")
    End Sub

    ''' <summary>
    ''' Action buttons are hidden in statistics mode and shown in the other modes, then the checked
    ''' display mode picks the query. Find_Type "sql" takes the extra condition from the find
    ''' control and "outform_in_sqlstr" takes it from the caller. Any other value adds no extra
    ''' condition.
    ''' </summary>
    Public Sub Find_temp_sp(Find_Type As String, Optional Outform_in_Sqlstr As String = "")
        btnlook_temp.Visible = False
        btncopydj_temp.Visible = False
        btndel_temp.Visible = False
        BtnDjsh_temp.Visible = False
        If Optdispmode_temp_tj.Checked = False Then
            btnlook_temp.Visible = True
            btncopydj_temp.Visible = True
            btndel_temp.Visible = True
            BtnDjsh_temp.Visible = True
        End If

        If Me.Visible = False Then Exit Sub
        If Optdispmode_temp_dj.Checked = True Then Find_temp_sp_hz(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_temp_mx.Checked = True Then Find_temp_sp_mx(Find_Type, Outform_in_Sqlstr)
        If Optdispmode_temp_tj.Checked = True Then Find_temp_sp_tj(Find_Type, Outform_in_Sqlstr)
        Dgv_NoJs_Row_Bkcolor(DGV_temp)
    End Sub


    ''' <summary>
    ''' Detail mode returns one row per line, joined to bookinfo on bkid to pull book attributes.
    ''' The sum row label goes in 品名, with totals of 数量, 码洋 and 实洋.
    ''' </summary>
    Private Sub Find_temp_sp_mx(Find_Type As String, Optional Outform_in_Sqlstr As String = "")
        Dim HjColName As String = "品名"
        Dim Hjcols() As String = {"数量", "码洋", "实洋"}
        Dim In_SQLStr As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim ztbiao As String
        Me.Cursor = Cursors.WaitCursor
        Try


            ztbiao = "[转仓待审核单]"
            SqlStr = "select 单据编号, 日期, 转出仓库, 转入仓库"
            SqlStr = SqlStr & "," & ztbiao & ".[bkid],[条形码],[品名],[类别],[单位],[单价]"
            SqlStr += "," & ztbiao & ".成本单价," & ztbiao & ".数量," & ztbiao & ".码洋," & ztbiao & ".实洋," & ztbiao & ".备注,工号,门店名称"
            SqlStr += ",[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类,其它属性2 as 供应商"
            SqlStr = SqlStr & " from " & ztbiao
            SqlStr = SqlStr & " left join [bookinfo] on " & ztbiao & ".[bkid]=[bookinfo].[bkid] "
            ' Both dates are formatted with OC_format_DateTime and wrapped in the ### markers
            ' expected by the string passed to RunSql.
            SqlStr += " where [日期] between ###" & DTPrq1_temp.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2_temp.Value.ToString(OC_format_DateTime) & "###"
            If cmbdjbz_temp.Text <> "" Then
                ' Single quotes are doubled before being embedded, so a value such as ab'c becomes
                ' ab''c inside the literal.
                SqlStr += " and [单据备注] like '%" & Replace(cmbdjbz_temp.Text, "'", "''") & "%'"
            End If
            If Txtdjbh_temp.Text <> "" Then  '有输入单据编号
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh_temp.Text, "'", "''") & "%'"
            End If
            ' Results are always restricted to documents of the current store, whatever the other
            ' filters say.
            SqlStr = SqlStr & " and 门店名称='" & Replace(OC_Curr_StoreName, "'", "''") & "'"

            If cmbckin_temp.Text <> "所有仓库" Then
                SqlStr += " and [转入仓库]='" & Replace(cmbckin_temp.Text, "'", "''") & "'"
            End If

            Select Case Find_Type.ToLower
                Case "sql"
                    ' In detail mode the find control's condition is applied directly, because the
                    ' bookinfo columns are already joined in.
                    In_SQLStr = UC_find_windows_sp_temp.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    In_SQLStr = Outform_in_Sqlstr
            End Select

            If In_SQLStr <> "" Then
                SqlStr = SqlStr & " and (" & In_SQLStr & ")"
            End If
            ' Sorting by document and then by the line id keeps each document's lines together in
            ' entry order.
            SqlStr += " order by [单据编号]," & ztbiao & ".[id] "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable
            ' The grid is detached before the helper rebinds it to the new table.
            DGV_temp.DataSource = Nothing
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SQLreader
                .T_Dgv = DGV_temp
                .T_Sumcol_Text = HjColName
                .T_Sumcol_hjcols = Hjcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Get_Tab_Dgv_Name_temp
                .OC_SQLreader_fill_DT()
                .OC_DT_Add_SumRow()
                .OC_Dt_To_Dgv()
            End With

            Check_Qx()
        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed and the cursor and progress prompt are reset even when the
            ' query or binding throws.
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' Document mode returns one row per document. The sum row label goes in 转出仓库, with totals of
    ''' 合计数量, 合计码洋 and 合计实洋.
    ''' </summary>
    Private Sub Find_temp_sp_hz(Find_Type As String, Optional Outform_in_Sqlstr As String = "")
        Dim HjColName As String = "转出仓库"
        Dim Hjcols() As String = {"合计数量", "合计码洋", "合计实洋"}
        Dim In_SQLStr As String = ""
        Dim SQLreader As OleDb.OleDbDataReader = Nothing
        Dim ztbiao As String
        Me.Cursor = Cursors.WaitCursor
        Try

            ztbiao = "[转仓待审核单]"
            ' The same table holds one row per line with the header fields repeated, as the detail
            ' query shows, so distinct over header columns collapses the lines into one row per
            ' document.
            SqlStr = "select distinct 单据编号, 日期, 转出仓库, 转入仓库"
            SqlStr += " ,合计数量,合计码洋,合计实洋,单据备注,工号,门店名称,机器编号"
            SqlStr = SqlStr & " from " & ztbiao
            SqlStr += " where [日期] between ###" & DTPrq1_temp.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2_temp.Value.ToString(OC_format_DateTime) & "###"
            If cmbdjbz_temp.Text <> "" Then
                SqlStr += " and [单据备注] like '%" & Replace(cmbdjbz_temp.Text, "'", "''") & "%'"
            End If
            If Txtdjbh_temp.Text <> "" Then  '有输入单据编号
                SqlStr = SqlStr & " and [单据编号] like '%" & Replace(Txtdjbh_temp.Text, "'", "''") & "%'"
            End If
            SqlStr = SqlStr & " and 门店名称='" & Replace(OC_Curr_StoreName, "'", "''") & "'"

            If cmbckin_temp.Text <> "所有仓库" Then
                SqlStr += " and [转入仓库]='" & Replace(cmbckin_temp.Text, "'", "''") & "'"
            End If
            Select Case Find_Type.ToLower
                Case "sql"
                    In_SQLStr = UC_find_windows_sp_temp.Get_SQLstr(OC_Curr_StoreName, "所有仓库")
                Case "outform_in_sqlstr"
                    In_SQLStr = Outform_in_Sqlstr
            End Select
            If In_SQLStr <> "" Then
                ' bookinfo is not joined here, so the find condition is applied through a bkid
                ' subquery. A document is listed when any of its lines matches.
                SqlStr = SqlStr & " and [bkid] in (select [bkid] from [bookinfo] where " & In_SQLStr & ")"
            End If
            SqlStr += " order by [单据编号]"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(SqlStr.ToString, SQLreader)
            Dt = New DataTable
            DGV_temp.DataSource = Nothing
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = SQLreader
                .T_Dgv = DGV_temp
                .T_Sumcol_Text = HjColName
                .T_Sumcol_hjcols = Hjcols
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .T_table_Name = Get_Tab_Dgv_Name_temp
                .OC_SQLreader_fill_DT()
                .OC_DT_Add_SumRow()
                .OC_Dt_To_Dgv()
            End With

            ' Runs after binding so the cost columns it restricts already exist on the grid.
            Check_Qx()
        Catch ex As Exception
            MsgBox("查找转仓单出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(SQLreader) Then SQLreader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

End Class
