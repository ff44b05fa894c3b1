' Finds member records and lets the user pick, view, add or delete them. Find_hy builds a SELECT
' on the member table from one of three sources: the filter controls, a condition string passed in
' by the caller, or the category chosen in the tree. It runs the query and loads the rows into the
' grid through CLass_Dgv. The grid handlers then read the 会员卡号 and 选取 columns of that loaded grid.
' They return chosen card numbers through Select_HY_2 and DialogResult, open a member record, or
' delete members. Option Compare Text makes the literal string comparisons below case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Partial Public Class frmhyxx_find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Find_Type is lowercased before it is matched. "sql" builds the WHERE body from the filter
    ''' controls. "outform_in_sqlstr" uses Outform_in_Sqlstr verbatim. Any other value filters by
    ''' the tree node selected in TVLB.
    ''' </summary>
    Sub Find_hy(ByVal Find_Type As String, Optional ByVal Outform_in_Sqlstr As String = "")
        ' Each text input is passed through OC_Str_Rules and written back to its box, so the box
        ' shows exactly the value used in the query.
        txthykh.Text = OC_Str_Rules(txthykh.Text)
        TxTxm.Text = OC_Str_Rules(TxTxm.Text)
        txtzjh.Text = OC_Str_Rules(txtzjh.Text)
        CmbLb.Text = OC_Str_Rules(CmbLb.Text)
        txtdh.Text = OC_Str_Rules(txtdh.Text)
        txtsj.Text = OC_Str_Rules(txtsj.Text)
        txtdz.Text = OC_Str_Rules(txtdz.Text)

        Dim str As String = ""

        ' SqlStr is a form-level builder that is recreated on every call, so nothing from an
        ' earlier query carries over.
        SqlStr = New Text.StringBuilder
        SqlStr.Append("select [会员卡号],[姓名],[折扣],手机,会员类别,积分点数,卡内余额,门店名称 as 所属门店,零售未付欠款,卡内余额-零售未付欠款 as 实际余额,卡内余额-零售未付欠款+允许透支消费上限 as 剩余可用额度,推荐人,最新消费日期,消费累计金额,累计积分,fwh_openid as 公众号推送openid,学校,年级,班级")
        ' 详细模式 appends more columns. Both blocks test the same text, so either both sets of
        ' columns are added or neither is.
        If cmbdisp_mode.Text = "详细模式" Then
            SqlStr.Append(",微信会员,微信openid,[证件号],联系电话,email,qq,[出生日期],日期类型 ,联系地址,备注,允许透支消费上限,不享受优惠,建卡日期,最后变更日期,最高消费金额,设有消费次数,零售结算限制支付,零售结算限制支付百分比")
        End If
        If cmbdisp_mode.Text = "详细模式" Then
            SqlStr.Append(",允许消费次数-消费次数 as 还可消费次数,停用,限购商品,消费验证方式")
        End If
        SqlStr.Append(" from [会员信息] ")

        Select Case Find_Type.ToLower
            Case "sql"
                ' Every condition below starts with " and", and the first one is stripped after
                ' all filters are added. This lets any subset of filters be combined in any order.
                str = ""

                If txthykh.Text <> "" Then
                    ' Doubling single quotes keeps the typed text inside the SQL string literal.
                    ' like '%…%' matches the text anywhere in the card number.
                    str = str & " and [会员卡号] like '%" & txthykh.Text.Replace("'", "''") & "%'"
                End If

                If TxTxm.Text <> "" Then
                    str = str & " and [姓名] like '%" & TxTxm.Text.Replace("'", "''") & "%'"
                End If

                If txtzjh.Text <> "" Then
                    str = str & " and [证件号] like '%" & txtzjh.Text.Replace("'", "''") & "%'"
                End If
                If txttjr.Text <> "" Then
                    ' The referrer is matched exactly, unlike the substring matches around it.
                    str = str & " and [推荐人] = '" & txttjr.Text.Replace("'", "''") & "'"
                End If

                If chkknyefw.Checked = True Then
                    ' Both bounds are inclusive. The NumericUpDown values are concatenated
                    ' straight into the SQL.
                    str = str & " and 卡内余额 >=" & nudknyefw1.Value & " and 卡内余额 <= " & nudknyefw2.Value
                End If
                If chkkyjffw.Checked = True Then
                    str = str & " and 积分点数 >=" & nudkyjffw1.Value & " and 积分点数 <= " & nudkyjffw2.Value
                End If

                ' A birthday is compared as a month*100+day key; for example, 5 March becomes 305.
                ' Solar-dated and lunar-dated members are tested separately, and the two tests are
                ' joined with "or".
                If chkfindsr.Checked = True Then
                    Dim r1l As Integer = 0
                    Dim r2l As Integer = 0
                    Dim r1y As Integer = 0
                    Dim r2y As Integer = 0
                    Dim hy_get_lysl As New Class_hy
                    Dim date1 As DateTime = Now
                    Dim date2 As DateTime = Now
                    ' cov_date turns the chosen month and day into date1/date2. If it fails, the
                    ' method returns before any query runs, and the grid keeps its previous
                    ' contents.
                    If cov_date(CInt(NUDsr_month_start.Value), CInt(NUDsr_day_start.Value), date1, True) = False Then Return
                    If cov_date(CInt(NUDsr_month_end.Value), CInt(NUDsr_day_end.Value), date2, True) = False Then Return

                    ' get_yl_from_yl gives two numbers for each end date. They are combined as
                    ' r1y*100+r1l and compared with the same month*100+day key for rows typed 农历.
                    hy_get_lysl.get_yl_from_yl(date1, r1y, r1l)
                    hy_get_lysl.get_yl_from_yl(date2, r2y, r2l)

                    ' The opening parenthesis here and the closing one after both branches keep
                    ' the solar "or" lunar test as one unit. Without them, the "or" would escape
                    ' the other and-conditions.
                    str = str & " and ( "

                    ' When start is not after end, one range is enough. Otherwise the range wraps
                    ' past year end. For example, start 12-20 (1220) and end 01-10 (110) become
                    ' 1220..1231 or 101..110.
                    If NUDsr_month_start.Value * 100 + NUDsr_day_start.Value <= NUDsr_month_end.Value * 100 + NUDsr_day_end.Value Then
                        str = str & "  ([日期类型] = '阳历' and  (出生日期月*100+出生日期日)>=" & (NUDsr_month_start.Value * 100 + NUDsr_day_start.Value) & " and (出生日期月*100+出生日期日)<=" & (NUDsr_month_end.Value * 100 + NUDsr_day_end.Value) & ")"
                    Else
                        str = str & "  ("
                        '比如2022-10-12 2023-02-16
                        str = str & "    ( [日期类型] = '阳历' and  (出生日期月*100+出生日期日)>=" & (NUDsr_month_start.Value * 100 + NUDsr_day_start.Value) & " and (出生日期月*100+出生日期日)<=" & (12 * 100 + 31) & ")"
                        str = str & " or ( [日期类型] = '阳历' and  (出生日期月*100+出生日期日)>=" & (1 * 100 + 1) & " and (出生日期月*100+出生日期日)<=" & (NUDsr_month_end.Value * 100 + NUDsr_day_end.Value) & ")"
                        str = str & " )"
                    End If


                    ' The same wrap rule applies to the lunar keys. The keys can wrap differently
                    ' from the solar ones, so they are checked on their own.
                    If r1y * 100 + r1l <= r2y * 100 + r2l Then
                        str = str & " or ([日期类型] = '农历' and  (出生日期月*100+出生日期日)>=" & (r1y * 100 + r1l) & " and (出生日期月*100+出生日期日)<=" & (r2y * 100 + r2l) & ")"
                    Else
                        str = str & " or ("
                        '比如2022-10-12 2023-02-16
                        str = str & "    ( [日期类型] = '农历' and  (出生日期月*100+出生日期日)>=" & (r1y * 100 + r1l) & " and (出生日期月*100+出生日期日)<=" & (12 * 100 + 31) & ")"
                        str = str & " or ( [日期类型] = '农历' and  (出生日期月*100+出生日期日)>=" & (1 * 100 + 1) & " and (出生日期月*100+出生日期日)<=" & (r2y * 100 + r2l) & ")"
                        str = str & " )"

                    End If
                    str = str & " ) "

                End If

                ' 所有门店 and an empty box both mean no store filter.
                If cmbstorename.Text <> "" And cmbstorename.Text <> "所有门店" Then
                    str = str & " and [门店名称] = '" & cmbstorename.Text.Replace("'", "''") & "'"
                End If

                If CmbLb.Text <> "" Then
                    str = str & " and [会员类别] like '%" & CmbLb.Text.Replace("'", "''") & "%'"
                End If
                If txtdh.Text <> "" Then
                    str = str & " and [联系电话] like '%" & txtdh.Text.Replace("'", "''") & "%'"
                End If
                If txtsj.Text <> "" Then
                    str = str & " and [手机] like '%" & txtsj.Text.Replace("'", "''") & "%'"
                End If
                If txtdz.Text <> "" Then
                    str = str & " and [联系地址] like '%" & txtdz.Text.Replace("'", "''") & "%'"
                End If
                If chkcreat_rq.Checked = True Then
                    ' The creation date uses between, so both bounds are included. Both are
                    ' formatted with OC_format_DateTime inside the ### markers shown.
                    str = str & " and [建卡日期] between ###" & DTPcreat_rq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPcreat_rq2.Value.ToString(OC_format_DateTime) & "###"
                End If
                If chkwxf_out_day.Checked = True Then
                    ' This keeps members whose latest purchase is at or before midnight N days
                    ' ago. With N=30, the cutoff is the date 30 days before today at 00:00:00.
                    str = str & " and [最新消费日期] <='" & Now.AddDays(NUDwxf_out_day.Value * -1).ToString(OC_format_Date) & " 00:00:00'"
                End If

                If Me.cmbxx.Text <> "" Then
                    str = str & " and [学校] = '" & Me.cmbxx.Text.Replace("'", "''") & "'"
                End If
                If Me.cmbnj.Text <> "" Then
                    str = str & " and [年级] = '" & Me.cmbnj.Text.Replace("'", "''") & "'"
                End If
                If Me.cmbbj.Text <> "" Then
                    str = str & " and [班级] = '" & Me.cmbbj.Text.Replace("'", "''") & "'"
                End If

                ' 是 requires an exact 是. 否 uses <>, so any other stored value counts as not a
                ' WeChat member. Any other selection adds no condition.
                Select Case cmbwxhy.Text
                    Case "是"
                        str = str & " and [微信会员] =  '是' "
                    Case "否"
                        str = str & " and [微信会员] <> '是' "
                    Case Else
                End Select
                Select Case cmbfwh_openid.Text
                    Case "是"
                        ' 是/否 here test whether the push openid is a non-empty or an empty string.
                        str = str & " and [fwh_openid] <>''"
                    Case "否"
                        str = str & " and [fwh_openid] ='' "
                    Case Else
                End Select

                ' The status filters apply only while Pan_state is shown. Choices left in a hidden
                ' panel are ignored.
                If Pan_state.Visible = True Then
                    Select Case cmbstate_pass.Text
                        Case "有密码"
                            str = str & " and [卡密码]<>'' "
                        Case "无密码"
                            str = str & " and [卡密码]='' "
                    End Select
                    Select Case cmbstate_stop.Text
                        Case "停用会员"
                            str = str & " and [停用]=true "
                        Case "正常会员"
                            str = str & " and [停用]=false "
                    End Select
                    Select Case cmbstate_yh.Text
                        Case "不享受优惠"
                            str = str & " and [不享受优惠]=true "
                        Case "享受优惠"
                            str = str & " and [不享受优惠]=false "
                    End Select
                    Select Case cmbstate_zfbfb.Text
                        Case "是"
                            str = str & " and [零售结算限制支付]=true "
                        Case "否"
                            str = str & " and [零售结算限制支付]=false "
                    End Select
                    Select Case cmbstate_xg.Text
                        Case "有限购商品"
                            str = str & " and [限购商品]=true "
                        Case "无限购"
                            str = str & " and [限购商品]=false "
                    End Select
                    ' The balance-sign filters accept only the three listed texts. Any other text
                    ' adds nothing.
                    Select Case cmbstate_knye.Text
                        Case "大于0"
                            str = str & " and [卡内余额]>0 "
                        Case "等于0"
                            str = str & " and [卡内余额]=0 "
                        Case "小于0"
                            str = str & " and [卡内余额]<0 "
                    End Select
                    Select Case cmbstate_lsqkwf.Text
                        Case "大于0"
                            str = str & " and [零售未付欠款]>0 "
                        Case "等于0"
                            str = str & " and [零售未付欠款]=0 "
                        Case "小于0"
                            str = str & " and [零售未付欠款]<0 "
                    End Select
                    ' This is the same expression as the 实际余额 column in the SELECT, so the filter
                    ' matches what the grid shows.
                    Select Case cmbstate_sjye.Text
                        Case "大于0"
                            str = str & " and [卡内余额]-[零售未付欠款]>0 "
                        Case "等于0"
                            str = str & " and [卡内余额]-[零售未付欠款]=0 "
                        Case "小于0"
                            str = str & " and [卡内余额]-[零售未付欠款]<0 "
                    End Select
                    Select Case cmbstate_tzje.Text
                        Case "大于0"
                            str = str & " and [允许透支消费上限]>0 "
                        Case "等于0"
                            str = str & " and [允许透支消费上限]=0 "
                        Case "小于0"
                            str = str & " and [允许透支消费上限]<0 "
                    End Select
                    ' This matches the 剩余可用额度 column: balance minus unpaid debt plus overdraft
                    ' limit.
                    Select Case cmbstate_sykyed.Text
                        Case "大于0"
                            str = str & " and [卡内余额]-[零售未付欠款]+[允许透支消费上限]>0 "
                        Case "等于0"
                            str = str & " and [卡内余额]-[零售未付欠款]+[允许透支消费上限]=0 "
                        Case "小于0"
                            str = str & " and [卡内余额]-[零售未付欠款]+[允许透支消费上限]<0 "
                    End Select
                    If Me.cmbpass_check_mode.Text <> "所有会员" Then
                        str = str & " and [消费验证方式]= '" & Me.cmbpass_check_mode.Text.Replace("'", "''") & "'"
                    End If
                End If


                ' This removes the leading " and" (4 characters) so the text can follow "where".
                ' If no filter was set, str stays empty and no WHERE is added.
                If str.StartsWith(" and") Then str = str.Substring(4)
            Case "outform_in_sqlstr"
                ' The caller's condition is used as given. It must be a bare condition with no
                ' leading "and" or "where".
                str = Outform_in_Sqlstr
            Case Else
                If Me.TVLB.SelectedNode Is Nothing Then
                    str = ""
                Else
                    ' OC_Get_lb_Son supplies the IN list for the chosen category node. With no
                    ' node selected, every member is listed.
                    str = " [会员类别] in (" & OC_Get_lb_Son(TVLB.SelectedNode.Text, Item_Type) & ")"
                End If
        End Select

        If str <> "" Then
            SqlStr.Append(" where " & str)

        End If
        ' When the days-without-purchase filter is on, the most recent purchasers come first, and
        ' card number breaks ties.
        If chkwxf_out_day.Checked = True Then
            SqlStr.Append(" order by [最新消费日期] desc, [会员卡号] asc ")
        Else
            SqlStr.Append(" order by [会员卡号] ")
        End If

        Dim thisreader As OleDb.OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Calls with "outform_in_sqlstr" show no progress prompt. The Finally block uses the
            ' same test, so the prompt is closed only when it was opened.
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Disp("软件正在处理，请稍等。。。")
                    ' DoEvents lets the prompt paint before the blocking query starts.
                    Application.DoEvents()
            End Select
            CNmain.RunSql(SqlStr.ToString, thisreader)

            ' A fresh DataTable is made for each query. CLass_Dgv is given the table, reader, grid
            ' and sum settings first, then fills the table, adds the selection column and the sum
            ' row, and finally binds to the grid. The column tweaks below rely on that binding
            ' having happened.
            Me.Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = thisreader
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True

            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()

            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_Dt_Add_Select()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            ' The checkbox column appears only when the grid allows multi-select, matching the
            ' multi-pick path of BtnSelect_Hy_2.
            DGV.Columns("选取").Visible = DGV.MultiSelect

            If Pan_state.Visible = True And chkjfint.Checked = True Then
                ' With the integer option on, points display with no decimals. Only the display
                ' format changes, not the stored value.
                DGV.Columns("积分点数").DefaultCellStyle.Format = "0"
            End If
            If DGV.Rows.Count > 0 Then
                DGV.Focus()
            End If
        Catch ex As Exception
            ' Any failure from the query or the grid loading ends up here, and the reader is still
            ' closed in Finally.
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(thisreader) = False Then
                thisreader.Close()
            End If

            Me.Cursor = Cursors.Default
            Select Case Find_Type.ToLower
                Case "outform_in_sqlstr"
                Case Else
                    Prompt_Proc_Close()
            End Select
        End Try

    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick


        ' Column sorting is handled by CLass_Dgv, which holds the table behind the grid.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)


    End Sub
    Private Sub Btnclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnclose.Click

        Me.Close()

    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim hy_add_look_win As New Class_hy
        ' The member list is reloaded only when the add window reports True.
        If hy_add_look_win.OPEN_window_HY_Add() = True Then Re_Read_hylb()

    End Sub

    Private Sub BtnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLook.Click
        Look_Hyxx()

    End Sub
    ''' <summary>
    ''' This opens the member window for the current row's card, or with an empty card when no row
    ''' is current. It reloads only when the window returns True.
    ''' </summary>
    Private Sub Look_Hyxx()
        If DGV.CurrentRow Is Nothing Then
            Dim Hy_look As New Class_hy
            If Hy_look.OPEN_window_HY_LOOK("") = True Then
                Re_Read_hylb()
            End If
        Else
            Dim Hy_look As New Class_hy
            If Hy_look.OPEN_window_HY_LOOK(DGV.Rows(DGV.CurrentRow.Index).Cells("会员卡号").Value.ToString) = True Then
                Re_Read_hylb()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handles both the button and a grid double-click. While either select button is visible,
    ''' the form acts as a picker and returns the row. Otherwise it opens the member record. The two
    ''' conditions never both hold.
    ''' </summary>
    Private Sub BtnSelect_Hy_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_Hy_1.Click, DGV.DoubleClick
        If BtnSelect_Hy_1.Visible = True Or BtnSelect_Hy_2.Visible = True Then
            Ret_hy()
        End If
        If BtnSelect_Hy_1.Visible = False And BtnSelect_Hy_2.Visible = False Then
            Look_Hyxx()
        End If
    End Sub
    Private Sub DGV_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick

        WindowsApplication1.DgvSelect.DgvSelect.DGV_CellMouseClick(DGV, sender, e)

    End Sub
    Private Sub DGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyDown


        ' Enter returns the current row only in picker mode. Space is passed to DgvSelect, which
        ' handles the checkbox selection.
        Select Case e.KeyCode
            Case Keys.Enter
                If BtnSelect_Hy_1.Visible = True Or BtnSelect_Hy_2.Visible = True Then
                    Ret_hy()
                End If
            Case Keys.Space
                WindowsApplication1.DgvSelect.DgvSelect.DGV_KeyDown(DGV, sender, e)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Every checked row with a non-empty card number is appended to Select_HY_2, which grows one
    ''' slot at a time. For example, three checked rows fill indices 0 to 2. If nothing is checked,
    ''' a message is shown and the dialog stays open.
    ''' </summary>
    Private Sub BtnSelect_HY_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSelect_Hy_2.Click

        Dim s_i As Integer = 0
        Dim hykh As String = ""


        For i As Integer = 0 To DGV.Rows.Count - 1
            hykh = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("会员卡号").Value)

            If hykh <> "" Then
                If DGV.Rows(i).Cells("选取").Value = True Then
                    ReDim Preserve Select_HY_2(s_i)
                    Select_HY_2(s_i) = hykh
                    s_i += 1
                End If
            End If
        Next

        If s_i = 0 Then
            MsgBox("请先选择表格中的会员！", MsgBoxStyle.Information)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If


    End Sub
    ''' <summary>
    ''' Single pick: Select_HY_2 is replaced with one element holding the current row's card, so
    ''' results from earlier calls do not carry over.
    ''' </summary>
    Private Sub Ret_hy()
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的会员！", MsgBoxStyle.Information)
        Else
            ReDim Select_HY_2(0)
            Select_HY_2(0) = DGV.Rows(DGV.CurrentRow.Index).Cells("会员卡号").Value.ToString
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub BtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If MsgBox("您确认要删除这些选中的会员吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim hy As New Class_hy
        Dim mark_del As Boolean = False
        Dim get_hykh() As String = {}
        Dim last_del_hykh() As String = {}
        Dim i As Integer = -1

        ' The loop stops one row short of the end, so the last grid row is never examined. It runs
        ' backwards so that RemoveAt does not shift rows it has not visited yet. Rows leave the
        ' grid here, before any permission check.
        For xi As Integer = DGV.Rows.Count - 2 To 0 Step -1
            If DGV.Rows(xi).Cells("选取").Value = True Then
                i += 1
                ReDim Preserve get_hykh(i)
                get_hykh(i) = DGV.Rows(xi).Cells("会员卡号").Value.ToString
                ReDim Preserve last_del_hykh(i)
                last_del_hykh(i) = DGV.Rows(xi).Cells("会员卡号").Value.ToString
                DGV.Rows.RemoveAt(xi)
                mark_del = True
            End If
        Next

        ' If no checkbox is ticked, the current row alone is deleted.
        If mark_del = False Then
            If Not (DGV.CurrentRow Is Nothing) Then
                i += 1
                ReDim Preserve get_hykh(i)
                get_hykh(i) = DGV.CurrentRow.Cells("会员卡号").Value.ToString
                ReDim Preserve last_del_hykh(i)
                last_del_hykh(i) = DGV.CurrentRow.Cells("会员卡号").Value.ToString
                DGV.Rows.Remove(DGV.CurrentRow)
                mark_del = True
            End If
        End If

        ' Every card is checked with HY_check_sotrename_allow_use. At the first failure, Find_hy
        ' reruns with Cur_Find_Type to restore the rows already removed from the grid, and nothing
        ' is deleted.
        If mark_del = True Then
            For i1 As Integer = 0 To get_hykh.GetUpperBound(0)
                If hy.HY_check_sotrename_allow_use(get_hykh(i1), True) = False Then
                    Find_hy(Cur_Find_Type, "")
                    Exit Sub
                End If
            Next
        End If

        Me.Cursor = Cursors.WaitCursor
        ' HY_Del is called even when nothing was selected; get_hykh is then still the empty array.
        hy.HY_Del(get_hykh, False)
        ' This renumbers the sequence column after rows were removed.
        CLass_Dgv.OC_Dgv_XH_rewrite()

        Me.Cursor = Cursors.Default

        If mark_del = True Then
            MsgBox("删除操作完成！", MsgBoxStyle.Information)

        Else
            MsgBox("您还没有选中会员，请点击表格选择会员")
        End If


    End Sub
    ''' <summary>
    ''' Returns False at the first grid row whose card fails the store check. It returns True when
    ''' all rows pass or the grid is empty.
    ''' </summary>
    Private Function check_val_pl() As Boolean
        Dim tclasx As New Class_hy

        For x As Integer = 0 To DGV.Rows.Count - 1
            Dim hnhy As String = DGV.Rows(x).Cells("会员卡号").Value.ToString
            If tclasx.HY_check_sotrename_allow_use(hnhy, True) = False Then
                Return False
            End If

        Next
        Return True

    End Function

End Class
