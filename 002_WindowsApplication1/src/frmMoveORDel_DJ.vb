' A Windows form that removes business documents dated within a range from the main database,
' either by deleting them outright or by first exporting them to a new Access file. Each checkbox
' selects one document category, and Check_ok requires at least one. Del_Dj builds DELETE
' statements for the checked categories, with optional customer or supplier filters. 移出单据 copies
' the same rows with Table_Copy_To_MdbFN and then calls Del_Dj(False), all in one CNmain
' transaction. Two more buttons thin only retail sales, and Option Compare Text makes the string
' comparisons below case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Public Class frmMoveORDel_DJ
    ''' <summary>
    ''' Shared SQL buffer that Del_Dj, Del_Dj_bfb, Del_Dj_max_je and 移出单据 all overwrite, so its
    ''' value only means something right after it is built. 移出单据 finishes its own copies before
    ''' calling Del_Dj, which then reuses it.
    ''' </summary>
    Dim Strsql As String

    Public Sub New()
        '此调用是设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' The form needs the 系统设置 right of the current employee. When OC_Check_Ygqx returns False,
        ' the constructor closes the form and returns.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmMoveORDel_DJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resets the two picker controls each time the form loads.
        Clear_val()
    End Sub
    ''' <summary>
    ''' 录入控件姐初始化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Clear_val()
        ' Prepares the picker whose GetBh feeds the 客户编号 filters and the picker whose GetBh feeds
        ' the 供应商编号 filters, passing each False and a control of this form.
        Uc_kh1.Fill_Val(False, chkjhd)
        Uc_Gys1.Fill_Val(False, btndel)
    End Sub
    ''' <summary>
    ''' Returns True when at least one of the twelve category checkboxes is ticked; otherwise it
    ''' shows a prompt and returns False. Both the delete path and the move path call it first, so
    ''' an empty selection never reaches a transaction or the file copy.
    ''' </summary>
    Private Function Check_ok() As Boolean
        Dim Flag As Boolean = False
        If chklsd.Checked Then Flag = True
        If chkcrj.Checked Then Flag = True
        If chkqtsr.Checked Then Flag = True
        If chkfyzc.Checked Then Flag = True

        If chkkcpd.Checked Then Flag = True
        If chkkczc.Checked Then Flag = True
        If chkkcbs.Checked Then Flag = True
        If chkkcby.Checked Then Flag = True

        If chkpfd.Checked Then Flag = True
        If chkdb.Checked Then Flag = True
        If chkjhd.Checked Then Flag = True
        If chkzj.Checked Then Flag = True
        If Not (Flag) Then
            Call MessageBox.Show("请选择项目！")
            Return False
        End If
        Return True
    End Function
    Private Sub btnmove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmove.Click
        ' Moving runs its own check, confirmation, export and transaction inside 移出单据, and its
        ' Boolean result is ignored here.
        Call 移出单据()

    End Sub

    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If Not (Check_ok()) Then Exit Sub
        ' Chr(13) & Chr(10) is a CR/LF line break in the message box. Answering No leaves the
        ' database untouched.
        If MessageBox.Show("您现在确认要把这些单据删除了吗？" & Chr(13) & Chr(10) & "删除后是不可以恢复了", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Every delete of one run shares this transaction. Del_Dj returns False after any
        ' exception, and that rolls back every category it had already deleted.
        CNmain.BeginTransaction()
        ' Commits only when all checked categories were deleted without an exception.
        If Del_Dj(True) = True Then : CNmain.Commit()
        Else : CNmain.Rollback()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the rows of every checked category dated between DTPrq1 and DTPrq2, with both bounds
    ''' included by BETWEEN. For categories that have them, it also deletes the 库存动态表 movements of
    ''' that category's 业务 codes. It neither opens nor ends a transaction, because callers do. An
    ''' exception is caught, shown and turned into False. Prompt_Flag True (the delete button) logs
    ''' through Sysrec_Add and confirms; False (the move path) stays silent.
    ''' </summary>
    Private Function Del_Dj(ByVal Prompt_Flag As Boolean) As Boolean
        Dim Strssq As String = ""
        Try

            If chklsd.Checked Then
                Strsql = "select 单据编号 from 零售总表 "
                ' The picker values are formatted with OC_format_DateTime and wrapped in the ###
                ' markers to form the date literals. Every query in this form builds its date
                ' range this way.
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                ' The header query becomes a subquery, so detail rows must be removed before their
                ' headers. Reversing the order would leave the subquery empty and keep the
                ' details.
                Strsql = "delete * from 零售明细表 where 单据编号 in (" & Strsql & ")"
                CNmain.RunSql(Strsql)

                Strsql = "delete * from 零售总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                ' Movements are matched by date and by the two retail codes Lsd and Lsthd, not by
                ' document number. A movement in the range with one of these codes is therefore
                ' removed even without a matching header.
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                CNmain.RunSql(Strssq)
            End If
            ' Categories without detail rows or movements need only one date-range delete.
            If chkcrj.Checked Then
                Strsql = "delete * from 出入金记录 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)
            End If
            If chkqtsr.Checked Then
                Strsql = "delete * from 其它收入 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)
            End If
            If chkfyzc.Checked Then
                Strsql = "delete * from 费用支出 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)
            End If
            ' Each stock document below (盘点, 转仓, 报损, 报溢, 调拨) pairs its table delete with the
            ' movements of its own single 业务 code.
            If chkkcpd.Checked Then
                Strsql = "delete * from 盘点单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Pd_zsd & "')"
                CNmain.RunSql(Strssq)
            End If
            If chkkczc.Checked Then
                Strsql = "delete * from 转仓单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Zc_zsd & "')"
                CNmain.RunSql(Strssq)
            End If
            If chkkcbs.Checked Then
                Strsql = "delete * from 报损单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Bs_zsd & "')"
                CNmain.RunSql(Strssq)
            End If
            If chkkcby.Checked Then
                Strsql = "delete * from 报溢单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.By_zsd & "')"
                CNmain.RunSql(Strssq)
            End If
            If chkdb.Checked Then
                '调拨单
                Strsql = "delete * from 调拨单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Db_zsd & "')"
                CNmain.RunSql(Strssq)
            End If
            ' Wholesale clears four tables plus movements: 批发 details and headers, then 收款单
            ' details and headers. Each detail delete runs before its header delete for the
            ' subquery reason above.
            If chkpfd.Checked Then
                Strsql = "select 单据编号 from 批发总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                ' An empty GetBh means no customer was picked, so the whole range is removed for
                ' all customers. Otherwise Replace doubles quotes so the number stays one SQL
                ' literal, for example O'x becomes O''x.
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [客户编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                Strsql = "delete * from 批发明细表 where 单据编号 in (" & Strsql & ")"
                CNmain.RunSql(Strsql)

                Strsql = "delete * from 批发总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [客户编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                CNmain.RunSql(Strsql)

                ' 收款单 and 收款单明细 follow the same customer filter.
                Strsql = "select 单据编号 from 收款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                ' Receipts name their party by 单位类型 plus 单位类型_单位编号, so the customer filter also
                ' fixes the type to 客户.
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='客户' and [单位类型_单位编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                Strsql = "delete * from 收款单明细 where 单据编号 in (" & Strsql & ")"
                CNmain.RunSql(Strsql)

                Strsql = "delete * from 收款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='客户' and [单位类型_单位编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                CNmain.RunSql(Strsql)

                ' Wholesale movements cover both Pf_zsd and Pf_cjtzd.
                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                ' Movements carry the party in 单位编号 rather than in a customer column.
                If Me.Uc_kh1.GetBh <> "" Then Strssq = Strssq & " and [单位编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                CNmain.RunSql(Strssq)
            End If
            ' Purchases mirror wholesale, using the second picker, the 进货 tables, 付款单 payments
            ' typed 供应商 and the Jh_zsd and jh_cjtzd movement codes.
            If chkjhd.Checked Then
                Strsql = "select 单据编号 from 进货总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [供应商编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                Strsql = "delete * from 进货明细表 where 单据编号 in (" & Strsql & ")"
                CNmain.RunSql(Strsql)

                Strsql = "delete * from 进货总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [供应商编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                CNmain.RunSql(Strsql)

                ' 付款单 and 付款单明细 follow the same supplier filter.
                Strsql = "select 单据编号 from 付款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='供应商' and [单位类型_单位编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                Strsql = "delete * from 付款单明细 where 单据编号 in (" & Strsql & ")"
                CNmain.RunSql(Strsql)

                Strsql = "delete * from 付款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='供应商' and [单位类型_单位编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Jh_zsd & "','" & YwDj_Type.jh_cjtzd & "')"
                If Me.Uc_Gys1.GetBh <> "" Then Strssq = Strssq & " and [单位编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                CNmain.RunSql(Strssq)
            End If
            '租借记录表
            If chkzj.Checked Then
                Strsql = "delete * from 租借记录表 "
                ' Rental records are chosen by 归还日期, while their movements below use 日期 with code
                ' Zj, so the two deletes filter on different date columns.
                Strsql = Strsql & " where [归还日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                CNmain.RunSql(Strsql)

                Strssq = "delete * from 库存动态表 "
                Strssq = Strssq & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strssq = Strssq & " and  业务 in ('" & YwDj_Type.Zj & "')"
                CNmain.RunSql(Strssq)
            End If
            ' Only the delete button passes True. The log text records the raw picker values in
            ' their default ToString form.
            If Prompt_Flag Then
                Me.Cursor = Cursors.Default
                Call Sysrec_Add(Now(), Mdl_全局变量.OC_Curr_Gh, "删除单据，起始:" & DTPrq1.Value.ToString & "  终止:" & DTPrq2.Value.ToString)

                Call MessageBox.Show("删除操作完成！")
            End If
            Return True
        Catch ex As Exception
            ' There is no rollback here, because the caller owns the transaction and rolls back on
            ' the False result.
            Cursor = Cursors.Default
            Call MessageBox.Show("操作失败!" & Chr(13) & Chr(10) & ex.Message)
            Return False
        End Try
    End Function

    Private Sub btndellsbfb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndellsbfb.Click
        Call Del_Dj_bfb(False)
    End Sub
    ''' <summary>
    ''' Deletes, day by day, the percentage nudbfb of the retail sales headers in the range,
    ''' together with their details, retail movements and 出入金记录 rows. The numbers chosen for a day
    ''' are staged in 版本表 first, so every following delete works on that fixed list.
    ''' </summary>
    Private Function Del_Dj_bfb(ByVal Prompt_Flag As Boolean) As Boolean
        Dim Strssq As String = ""
        Dim sxtj As String = ""
        ' jj and zj hold each day's start (00:00:01) and end (23:59:59). They grow and shrink
        ' together and share the upper bound ii.
        Dim jj(-1) As Date
        Dim ii As Integer = -1
        Dim p1 As Date = DTPrq1.Value
        Dim p2 As Date = DTPrq2.Value
        Dim ZDrs As Integer
        Dim dljsh As Integer
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Dim zj(-1) As Date

        Try
            ' Builds one window per calendar day from DTPrq1's date onward. Example: for a range
            ' over three calendar days, the fourth pass sets ii = 3 and lands past DTPrq2's date.
            ' ii then falls back to 2, leaving three windows.
            Do While True
                ii = ii + 1
                ReDim Preserve jj(ii)
                ReDim Preserve zj(ii)
                ' The string is converted back to Date on assignment. Keeping only the date part
                ' of p1 plus ii days drops the picker's time of day.
                jj(ii) = p1.AddDays(ii).ToString("yyyy-MM-dd") & " 00:00:01"
                zj(ii) = jj(ii).ToString("yyyy-MM-dd") & " 23:59:59"
                ' yyyy-MM-dd strings sort like dates, so this text comparison tells whether the
                ' day lies after the end date.
                If zj(ii).ToString("yyyy-MM-dd") > p2.ToString("yyyy-MM-dd") Then
                    ii = ii - 1
                    ReDim Preserve jj(ii)
                    ReDim Preserve zj(ii)
                    Exit Do
                End If
            Loop
            ' ii stays -1 only when the first pass already lies past DTPrq2, meaning DTPrq1's date
            ' is later than DTPrq2's.
            If ii = -1 Then MessageBox.Show("没有日期范围可以删除!") : Return False
            For p6 = 0 To ii
                sxtj = "select count(*) as recnum from 零售总表 "
                sxtj = sxtj & " where [日期] between ###" & jj(p6).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & zj(p6).ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                ' The previous reader is closed before the next RunSql fills Dr, and Finally
                ' closes the last one.
                If Not IsNothing(Dr) Then Dr.Close()
                CNmain.RunSql(sxtj, Dr)
                If Dr.HasRows Then
                    Dr.Read()
                    dljsh = OC_DbFiledVal_Ret_IntegetVal(Dr.Item("recnum"))
                    ' ZDrs is the day's count times the percentage, rounded to a whole number
                    ' through ToString("0"). Example: 37 headers at 10% gives 3.7, then "4", so
                    ' four headers go. 3 headers at 10% gives 0.3, then "0", and the day is
                    ' skipped.
                    ZDrs = OC_DbFiledVal_Ret_IntegetVal(((dljsh * Me.nudbfb.Value) / CDec(100)).ToString("0"))
                    ' GoTo jump goes straight to Next and leaves the day untouched.
                    If ZDrs <= 0 Then GoTo jump

                    If Not IsNothing(Dr) Then Dr.Close()
                    ' TOP ZDrs ordered by 日期 picks the earliest sales of the window. 单据编号 is
                    ' selected twice to fill both columns of the insert below.
                    sxtj = "select top " & ZDrs & " 单据编号,单据编号 from 零售总表 "
                    sxtj = sxtj & " where [日期] between ###" & jj(p6).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & zj(p6).ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                    sxtj = sxtj & " order by  [日期] "
                    ' 版本表 is emptied and reused as a scratch list of the chosen numbers, so its
                    ' earlier rows are gone after each day.
                    Strsql = "delete * from 版本表"
                    CNmain.RunSql(Strsql)

                    Strsql = "insert into 版本表 (版本号,备注) " & sxtj
                    CNmain.RunSql(Strsql)

                    ' The following subqueries read the staged list instead of re-running TOP,
                    ' which would pick a new set once rows are deleted. For the same reason, the
                    ' headers may go before 出入金记录 here.
                    sxtj = "select 版本号 as 单据编号 from 版本表"

                    Strsql = "delete * from 零售明细表 where 单据编号 in (" & sxtj & ")"
                    CNmain.RunSql(Strsql)

                    Strssq = "delete * from 库存动态表 "
                    ' Here movements are matched by document number and retail codes, unlike
                    ' Del_Dj's match by date.
                    Strssq = Strssq & " where  业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                    Strssq = Strssq & " and  单据编号 in (" & sxtj & ")"
                    CNmain.RunSql(Strssq)

                    Strsql = "delete * from 零售总表 " _
                        & " where 单据编号 in (" & sxtj & ")"
                    CNmain.RunSql(Strsql)

                    ' Renames the column for 出入金记录, which links to a sale through 单据类型 plus
                    ' 单据类型_单据编号.
                    sxtj = "select 版本号 as 单据类型_单据编号 from 版本表"

                    Strsql = "delete * from 出入金记录 "
                    Strsql = Strsql & " where  单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                    Strsql = Strsql & " and  单据类型_单据编号 in (" & sxtj & ")"

                    CNmain.RunSql(Strsql)
                End If
jump:
            Next
            ' The completion message appears even when every day was skipped.
            Me.Cursor = Cursors.Default
            Call MessageBox.Show("删除操作完成！")
            Return True
        Catch ex As Exception
            Cursor = Cursors.Default
            Call MessageBox.Show("操作失败!" & Chr(13) & Chr(10) & ex.Message)
            Return False
        Finally
            If Not IsNothing(Dr) Then Dr.Close()
        End Try
    End Function

    Private Sub btndells_je_max_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btndells_je_max.Click
        Del_Dj_max_je(False)
    End Sub

    ''' <summary>
    ''' Deletes retail sales in the date range whose 合计金额 lies between the two numeric bounds, both
    ''' included, along with their details, retail movements and 出入金记录 rows. No staging table is
    ''' used; every delete re-runs the header subquery, which is why the headers go last.
    ''' </summary>
    Private Function Del_Dj_max_je(ByVal Prompt_Flag As Boolean) As Boolean
        Dim Strssq As String = ""
        Dim Dr As OleDb.OleDbDataReader = Nothing
        Try
            Strssq = "select 单据编号 from 零售总表 "
            Strssq &= (" where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###")
            ' The NumericUpDown values are appended as plain numbers. If the lower bound exceeds
            ' the upper, nothing matches and nothing is deleted.
            Strssq &= (" and  [合计金额] >=" & Me.nuddeljemax1.Value)
            Strssq &= (" and  [合计金额] <=" & Me.nuddeljemax2.Value)

            ' Details and movements are removed while the headers still exist, since both rely on
            ' the header subquery.
            Strsql = "delete * from 零售明细表 where 单据编号 in (" & Strssq & ")"
            CNmain.RunSql(Strsql)

            Strsql = "delete * from 库存动态表 "
            Strsql = Strsql & " where  业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
            Strsql = Strsql & " and  单据编号 in (" & Strssq & ")"
            CNmain.RunSql(Strsql)

            ' The alias keeps the subquery reading 单据编号 from 零售总表. The 出入金记录 rows go before
            ' the headers, because this subquery matches nothing once the headers are deleted.
            Strssq = Strssq.Replace("select 单据编号 ", "select 单据编号 as 单据类型_单据编号 ")
            Strsql = "delete * from 出入金记录 "
            Strsql = Strsql & " where  单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
            Strsql = Strsql & " and  单据类型_单据编号 in (" & Strssq & ")"

            CNmain.RunSql(Strsql)

            Strsql = "delete * from 零售总表 " _
                & " where 单据编号 in (" & Strssq & ")"
            CNmain.RunSql(Strsql)
            Me.Cursor = Cursors.Default
            Call MessageBox.Show("删除操作完成！")
            Return True
        Catch ex As Exception
            Cursor = Cursors.Default
            Call MessageBox.Show("操作失败!" & Chr(13) & Chr(10) & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Exports the checked categories into a new Access file and then deletes them, returning True
    ''' on success. The file starts as a copy of the Main_Mdb_EMP_Filename template. Each select
    ''' below mirrors a delete in Del_Dj with the same filters, so the file holds the rows that get
    ''' removed; change both together. The copies and the deletes share one transaction, and a
    ''' failed copy, a False from Del_Dj or an exception rolls the database back.
    ''' </summary>
    Private Function 移出单据() As Boolean
        Dim sxtj As String = ""
        Dim strFileName As String
        ' Checks the selection and asks for confirmation before any file is created.
        If Not (Check_ok()) Then Return False
        If MessageBox.Show("您现在确认要把这些单据移出，并存放为一个文件吗？" & Chr(13) & Chr(10) & "移出生成的文件，可以在示例系统里移回", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False
        End If
        ' The timestamp, to the second, names each export. Because File.Copy is told to overwrite,
        ' a second export within the same second replaces the first file.
        strFileName = Get_Output_Path() & "\移出单据_" & Now.ToString("yyyyMMddHHmmss") & ".mdb"
        Try
            ' Without the template there is nothing to copy rows into, so the move stops before
            ' the database is touched.
            If Not System.IO.File.Exists(Application.StartupPath & "\" & MyVal.Mdl_全局常量.Main_Mdb_EMP_Filename) Then
                MessageBox.Show("在软件路径 " & Application.StartupPath & " 里缺少 " & MyVal.Mdl_全局常量.Main_Mdb_EMP_Filename & " 文件！")
                移出单据 = False
                Exit Function
            End If
            System.IO.File.Copy(Application.StartupPath & "\" & MyVal.Mdl_全局常量.Main_Mdb_EMP_Filename, strFileName, True)
        Catch ex As Exception
            MessageBox.Show("生成文件失败！" & vbCrLf & ex.Message)
            Return False
        End Try
        Try
            Cursor = Cursors.WaitCursor
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' Begins only after the file copy succeeded, so a missing template or failed copy
            ' needs no rollback.
            CNmain.BeginTransaction()


            If chklsd.Checked Then
                Strsql = "select 单据编号 from 零售总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                Strsql = "select * from 零售明细表 where 单据编号 in (" & Strsql & ")"

                ' Table_Copy_To_MdbFN returns False on failure. GoTo Err_dispose then rolls back
                ' and closes the progress prompt without a message from this method.
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "零售明细表") Then GoTo Err_dispose

                Strsql = "select * from 零售总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "零售总表") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                ' Several categories copy into the file's 库存动态表, each with its own 业务 codes.
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose
            End If
            If chkcrj.Checked Then
                Strsql = "select * from 出入金记录 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "出入金记录") Then GoTo Err_dispose
            End If

            If chkqtsr.Checked Then
                Strsql = "select * from 其它收入 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "其它收入") Then GoTo Err_dispose

            End If
            If chkfyzc.Checked Then
                Strsql = "select * from 费用支出 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "费用支出") Then GoTo Err_dispose

            End If
            If chkkcpd.Checked Then
                Strsql = "select * from 盘点单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "盘点单") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Pd_zsd & "')"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose
            End If
            If chkkczc.Checked Then
                Strsql = "select * from 转仓单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "转仓单") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Zc_zsd & "')"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose

            End If
            If chkkcbs.Checked Then
                Strsql = "select * from 报损单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "报损单") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Bs_zsd & "')"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose
            End If
            If chkkcby.Checked Then
                Strsql = "select * from 报溢单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "报溢单") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.By_zsd & "')"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose
            End If
            If chkdb.Checked Then
                '调拨单
                Strsql = "select * from 调拨单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "调拨单") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Db_zsd & "')"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose
            End If
            ' Uses the same customer filter and the same four tables plus movements as Del_Dj's
            ' wholesale branch.
            If chkpfd.Checked Then
                Strsql = "select 单据编号 from 批发总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [客户编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                Strsql = "select * from 批发明细表 where 单据编号 in (" & Strsql & ")"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "批发明细表") Then GoTo Err_dispose

                Strsql = "select * from 批发总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [客户编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "批发总表") Then GoTo Err_dispose

                Strsql = "select 单据编号 from 收款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='客户' and [单位类型_单位编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                Strsql = "select * from 收款单明细 where 单据编号 in (" & Strsql & ")"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "收款单明细") Then GoTo Err_dispose

                Strsql = "select * from 收款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_kh1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='客户' and [单位类型_单位编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "收款单") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                If Me.Uc_kh1.GetBh <> "" Then sxtj = sxtj & " and [单位编号]='" & Replace(Me.Uc_kh1.GetBh, "'", "''") & "'"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose
            End If
            ' Uses the same supplier filter and table set as Del_Dj's purchase branch.
            If chkjhd.Checked Then
                Strsql = "select 单据编号 from 进货总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [供应商编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                Strsql = "select * from 进货明细表 where 单据编号 in (" & Strsql & ")"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "进货明细表") Then GoTo Err_dispose

                Strsql = "select * from 进货总表 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [供应商编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "进货总表") Then GoTo Err_dispose

                Strsql = "select 单据编号 from 付款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='供应商' and [单位类型_单位编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                Strsql = "select * from 付款单明细 where 单据编号 in (" & Strsql & ")"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "付款单明细") Then GoTo Err_dispose

                Strsql = "select * from 付款单 "
                Strsql = Strsql & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.Uc_Gys1.GetBh <> "" Then Strsql = Strsql & " and [单位类型]='供应商' and [单位类型_单位编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "付款单") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Jh_zsd & "','" & YwDj_Type.jh_cjtzd & "')"
                If Me.Uc_Gys1.GetBh <> "" Then sxtj = sxtj & " and [单位编号]='" & Replace(Me.Uc_Gys1.GetBh, "'", "''") & "'"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose

            End If
            If chkzj.Checked Then
                '租借记录表
                Strsql = "select * from 租借记录表 "
                ' As in Del_Dj, rentals are chosen by 归还日期, while their movements use 日期.
                Strsql = Strsql & " where [归还日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, Strsql, "租借记录表") Then GoTo Err_dispose

                sxtj = "select * from 库存动态表 "
                sxtj = sxtj & " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                sxtj = sxtj & " and  业务 in ('" & YwDj_Type.Zj & "')"
                If Not MyProg.Mdl_公共子程序.Table_Copy_To_MdbFN(CNmain, strFileName, sxtj, "库存动态表") Then GoTo Err_dispose
            End If

            ' Del_Dj(False) reads the same checkboxes, pickers and filters, so it deletes exactly
            ' what was just copied. On failure it shows its own error and returns False.
            If Not Del_Dj(False) Then GoTo Err_dispose
            CNmain.Commit()
            ' Logged only after the commit has succeeded.
            Call Sysrec_Add(Now(), Mdl_全局变量.OC_Curr_Gh, "移出单据，起始:" & DTPrq1.Value.ToString & "  终止:" & DTPrq2.Value.ToString)

            Cursor = Cursors.Default
            Call Prompt_Proc_Close()
            Call MessageBox.Show("移出操作完成！" & vbCrLf & "文件名:" & vbCrLf & strFileName)
            Return True
        Catch ex As Exception
            ' Only database work is rolled back; the export file is not handled here.
            CNmain.Rollback()
            Cursor = Cursors.Default
            Call Prompt_Proc_Close()
            Call MessageBox.Show("操作失败!" & Chr(13) & Chr(10) & ex.Message)
            Return False
        End Try
        ' Keeps normal flow out of the Err_dispose block below.
        Exit Function
' Reached when a table copy or Del_Dj returns False. The rollback undoes any deletes Del_Dj
' had already run.
Err_dispose:
        Cursor = Cursors.Default
        CNmain.Rollback()
        Call Prompt_Proc_Close()
        Return False
    End Function
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Setting DialogResult closes the form with Cancel as the result when it is shown as a
        ' dialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
