' A customer receivables ledger report form. It checks permission when built, fills the default
' date range and customer categories on load, and on Find builds one nested SQL query per
' customer. That query yields the opening balance plus the period's billed, received and
' rounding-off amounts from 收款单. The closing balance and a row number are then computed in a
' DataTable, which is handed to Class_SQLRD_DT_DGV to fill DGV with a sum row. The print, chart,
' detail, customer-view and layout buttons all work from whatever DGV currently holds, so they
' reflect the last Find.
Option Compare Text

Imports System.Data.OleDb


Public Class frmreport_khyszb


    ''' <summary>
    ''' Grid helper shared by the whole form: Find_sp sets its table, grid and sum settings on each
    ''' search, and header clicks are forwarded to it.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced with a fresh table on every search, so rows from an earlier query never carry over.
    ''' </summary>
    Dim Dt As New DataTable
    '----------------------------------------------------------------------------

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        '"报表_客户应收帐簿/往来明细"
        If Not OC_Check_Ygqx("报表_客户应收帐簿/往来明细", True, "") Then
            Me.Close()
        End If

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both date pickers start from shared report defaults, and the customer picker is linked
        ' to the category combo before the category list is filled.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Uc_kh1.Fill_Val(False, CmbLb)
        Fill_Khlb(CmbLb)


    End Sub

    ''' <summary>
    ''' Opens the category picker for customers with editing turned off. On OK the combo is refilled
    ''' and shows the chosen node. Otherwise the previous text is kept only if Check_arr_samp_strval
    ''' still finds it in SysVal_Khlb_name; if not, it is cleared so no stale category filters the
    ''' next search.
    ''' </summary>
    Private Sub BtnLb_GEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLb_GEt.Click
        Dim FrmLbSel As New frmlb
        If FrmLbSel Is Nothing OrElse FrmLbSel.IsDisposed = True Then
            Exit Sub
        End If
        FrmLbSel.Set_Item_Type = "客户"
        FrmLbSel.Allow_Edit = False
        If FrmLbSel.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Fill_Khlb(CmbLb)
            CmbLb.Text = FrmLbSel.Get_SelectNode_Text
        Else
            Dim Q_BH As String = ""
            Q_BH = CmbLb.Text
            Fill_Khlb(CmbLb)
            If Check_arr_samp_strval(SysVal_Khlb_name, Q_BH) Then
                CmbLb.Text = Q_BH
            Else
                CmbLb.Text = ""
            End If
        End If
        FrmLbSel.Dispose()
    End Sub

    ''' <summary>
    ''' The printout uses the same grid key as the layout settings, and its header carries the start
    ''' and end dates as shown in the pickers.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        '-----------
        Dim FrmPrn As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "客户应收帐簿", "起始时间:" & DTPrq1.Text & vbNewLine & "终止时间:" & DTPrq2.Text)
        If FrmPrn Is Nothing OrElse FrmPrn.IsDisposed = True Then
            Exit Sub
        End If
        FrmPrn.ShowDialog()    '--设置是否打印全部
        FrmPrn.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub

    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click

        ' Charts the five amount columns against customer names. The row count passed is one less
        ' than the grid's, so the grid's last row is left out.
        Chart_Disp(DGV, _
                   LBmain.Text, _
                   "客户名称", _
                   New String() {"上期结存金额", "本期发生金额", "本期收入金额", "本期去零金额", "本期结存金额"}, _
                   DGV.Rows.Count - 1, _
                   False)

    End Sub

    ''' <summary>
    ''' Builds the report query in stages, each wrapping the previous one as "kh" and left-joining
    ''' one more aggregate by customer number. It then loads the result, computes closing balances,
    ''' optionally drops zero rows and pushes everything to the grid. Any error is shown in a
    ''' message box, and the Finally block always restores the cursor and closes the progress
    ''' prompt.
    ''' </summary>
    Sub Find_sp()

        ' Find_sp does nothing when this check returns False.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub
        Dim SumCols_Name As String = "客户名称"
        Dim sumcols() As String = {"上期结存金额", "本期发生金额", "本期收入金额", "本期去零金额", "本期结存金额"}
        Dim DgvSelStr As String = ""
        Dim dr As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim SQLStr As String
            Dim qtj_bh As String
            qtj_bh = ""
            ' A selected category becomes a subquery of customer numbers, built from the list
            ' OC_Get_lb_Son returns for that category. Throughout, a specific customer from Uc_kh1
            ' takes precedence over the category, and apostrophes in its number are doubled before
            ' being embedded.
            If CmbLb.Text <> "" Then qtj_bh = "select 客户编号 from 客户信息 where 类别  in (" & OC_Get_lb_Son(CmbLb.Text, "客户") & ")"
            Dim Qx1 As String
            Qx1 = ""
            ' Mode 0 derives the opening balance from closing snapshots in 结帐表_客户. Any other mode
            ' works backwards from the customer's running totals.
            If LOA_Int_sqjc_comput_mode = 0 Then
                Dim dtp_val As Date = Get_Jz_Date(DTPrq1.Value)
                ' A snapshot dated exactly one second before the start date already is the opening
                ' balance, so its 结余金额 is used as is.
                If dtp_val = DTPrq1.Value.AddSeconds(-1) Then
                    Qx1 = "select 客户编号, 结余金额 from 结帐表_客户 where 结帐日期=###" & dtp_val.ToString(OC_format_DateTime) & "###"
                    SQLStr = "select kh.客户编号, kh.客户,jzb.结余金额 as 上期结存金额  from 客户信息 as kh left join (" & Qx1 & ") jzb on kh.客户编号=jzb.客户编号"
                    If Uc_kh1.GetBh <> "" Then
                        SQLStr &= " where kh.客户编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                    ElseIf qtj_bh <> "" Then
                        SQLStr &= " where kh.客户编号 in (" & qtj_bh & ")"
                    End If
                Else
                    ' When an earlier snapshot exists, the opening balance is the snapshot plus
                    ' the net (单据金额-收款金额-去零金额) of uncancelled customer documents strictly between
                    ' the snapshot and the start. For example, a snapshot of 100 plus a document
                    ' of 50 with 30 received and 2 rounded off gives 118.
                    If dtp_val <> OC_Min_Date Then

                        Qx1 = "select 客户编号,结余金额  "
                        Qx1 &= " from 结帐表_客户 "
                        Qx1 &= " where 结帐日期=###" & dtp_val.ToString(OC_format_DateTime) & "###"
                        If Uc_kh1.GetBh <> "" Then
                            Qx1 &= " and 客户编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                        ElseIf qtj_bh <> "" Then
                            Qx1 &= " and 客户编号 in (" & qtj_bh & ")"
                        End If

                        Dim Qx2 As String
                        Qx2 = "select 单位类型_单位编号 as 客户编号,sum(单据金额-收款金额-去零金额) as 收款单金额  "
                        Qx2 &= " from 收款单 "
                        Qx2 &= " where 日期 > ###" & dtp_val.ToString(OC_format_DateTime) & "### and 日期< ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                        Qx2 &= " and  单位类型='客户' "
                        Qx2 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                        If Uc_kh1.GetBh <> "" Then
                            Qx2 &= " and  单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                        ElseIf qtj_bh <> "" Then
                            Qx2 &= " and 单位类型_单位编号 in (" & qtj_bh & ")"
                        End If

                        Qx2 &= " group by 单位类型_单位编号 "
                        SQLStr = "select kh.客户编号, kh.客户,jzb.结余金额 as 上期结存金额 "
                        SQLStr &= " from 客户信息 as kh left join (" & Qx1 & ") jzb on kh.客户编号=jzb.客户编号"
                        If Uc_kh1.GetBh <> "" Then
                            SQLStr &= " where kh.客户编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                        ElseIf qtj_bh <> "" Then
                            SQLStr &= " where kh.客户编号 in (" & qtj_bh & ")"
                        End If
                        ' Access's ISNULL takes one argument and returns a boolean, hence the iif
                        ' form. Other databases use the two-argument ISNULL to treat a missing
                        ' snapshot or missing documents as 0.
                        Select Case LOC_Str_DbType
                            Case "access"
                                SQLStr = "select kh.客户编号, kh.客户, ( iif(ISNULL( kh.上期结存金额),0, kh.上期结存金额)+iif(ISNULL(fkd.收款单金额),0,fkd.收款单金额) ) as 上期结存金额  " & _
                                         "   from (" & SQLStr & ") as kh left join (" & Qx2 & ") fkd on kh.客户编号=fkd.客户编号"
                            Case Else
                                SQLStr = "select kh.客户编号, kh.客户, (ISNULL(kh.上期结存金额,0)+ ISNULL(fkd.收款单金额,0) ) as 上期结存金额  " & _
                                         "   from (" & SQLStr & ") as kh left join (" & Qx2 & ") fkd on kh.客户编号=fkd.客户编号"
                        End Select
                    Else
                        ' With no snapshot at all, the opening balance is the net of every
                        ' uncancelled customer document dated before the start.
                        Qx1 = "select 单位类型_单位编号 as 客户编号,sum(单据金额-收款金额-去零金额) as 收款单金额  "
                        Qx1 &= " from 收款单 "
                        Qx1 &= " where  日期< ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                        Qx1 &= " and  单位类型='客户' "
                        Qx1 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                        If Uc_kh1.GetBh <> "" Then
                            Qx1 &= " and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                        ElseIf qtj_bh <> "" Then
                            Qx1 &= " and 单位类型_单位编号 in (" & qtj_bh & ")"
                        End If

                        Qx1 &= " group by 单位类型_单位编号 "
                        SQLStr = "select kh.客户编号, kh.客户,fkd.收款单金额 as 上期结存金额 "
                        SQLStr &= " from 客户信息 as kh left join (" & Qx1 & ") as fkd on kh.客户编号=fkd.客户编号"
                        If Uc_kh1.GetBh <> "" Then
                            SQLStr &= " where kh.客户编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                        ElseIf qtj_bh <> "" Then
                            SQLStr &= " where kh.客户编号 in (" & qtj_bh & ")"
                        End If
                    End If
                End If
            Else
                ' Here the opening balance is the customer's totals (总金额-已收款-已预收-总去零) minus the
                ' net of documents from the start date onward.
                Qx1 = "select 单位类型_单位编号 as 客户编号,sum(单据金额-收款金额-去零金额) as 收款单金额  "
                Qx1 &= " from 收款单 "
                Qx1 &= " where  日期>= ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                Qx1 &= " and  单位类型='客户' "
                Qx1 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                If Uc_kh1.GetBh <> "" Then
                    Qx1 &= " and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                ElseIf qtj_bh <> "" Then
                    Qx1 &= " and 单位类型_单位编号 in (" & qtj_bh & ")"
                End If

                Qx1 &= " group by 单位类型_单位编号 "
                Select Case LOC_Str_DbType
                    Case "access"
                        SQLStr = "select kh.客户编号, kh.客户,  ( iif(ISNULL(fkd.收款单金额),kh.总金额-kh.已收款-kh.已预收-kh.总去零,kh.总金额-kh.已收款-kh.已预收-kh.总去零-fkd.收款单金额))   as 上期结存金额 "
                    Case Else
                        ' When a customer has no documents from the start date, the subtraction
                        ' yields NULL, so ISNULL falls back to the totals alone. The Access branch
                        ' makes the same choice with iif.
                        SQLStr = "select kh.客户编号, kh.客户, ( ISNULL(kh.总金额-kh.已收款-kh.已预收-kh.总去零-fkd.收款单金额,kh.总金额-kh.已收款-kh.已预收-kh.总去零)  )   as 上期结存金额 "
                End Select
                SQLStr &= " from 客户信息 as kh left join (" & Qx1 & ") as fkd on kh.客户编号=fkd.客户编号"
                If Uc_kh1.GetBh <> "" Then
                    SQLStr &= " where kh.客户编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
                ElseIf qtj_bh <> "" Then
                    SQLStr &= " where kh.客户编号 in (" & qtj_bh & ")"
                End If
            End If

            '--------------------------
            '--本期销货金额"
            '--
            Qx1 = "select  单位类型_单位编号 as 客户编号,sum(单据金额) as 本期发生金额 "
            Qx1 &= "  from 收款单 "
            Qx1 &= " where 日期 >= ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Qx1 &= " and  单位类型='客户' "
            Qx1 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            If Uc_kh1.GetBh <> "" Then
                Qx1 &= "  and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            ElseIf qtj_bh <> "" Then
                Qx1 &= " and 单位类型_单位编号 in (" & qtj_bh & ")"
            End If

            Qx1 &= " group by 单位类型_单位编号"
            SQLStr = "select kh.*, 本期发生金额 from   (" & SQLStr & ") as kh left join  (" & Qx1 & ") as fkd  " & _
                        " on kh.客户编号=fkd.客户编号"
            '-------------------------
            '--本期收入金额
            '--
            Qx1 = "select 单位类型_单位编号 as 客户编号,sum(收款金额) as 本期收入金额 "
            Qx1 &= "  from 收款单 "
            Qx1 &= " where 日期 >= ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Qx1 &= " and  单位类型='客户' "
            Qx1 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            If Uc_kh1.GetBh <> "" Then
                Qx1 &= "  and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            ElseIf qtj_bh <> "" Then
                Qx1 &= " and 单位类型_单位编号 in (" & qtj_bh & ")"
            End If

            Qx1 &= " group by 单位类型_单位编号"
            SQLStr = "select kh.*, 本期收入金额 from   (" & SQLStr & ") as kh left join  (" & Qx1 & ") as fkd  " & _
                        " on kh.客户编号=fkd.客户编号"
            '-------------------------
            '--本期去零金额
            '--
            Qx1 = "select 单位类型_单位编号 as 客户编号,sum(去零金额) as 本期去零金额 "
            Qx1 &= "  from 收款单 "
            Qx1 &= " where 日期 >= ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Qx1 &= " and  单位类型='客户' "
            Qx1 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            If Uc_kh1.GetBh <> "" Then
                Qx1 &= "  and 单位类型_单位编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            ElseIf qtj_bh <> "" Then
                Qx1 &= " and 单位类型_单位编号 in (" & qtj_bh & ")"
            End If

            Qx1 &= " group by 单位类型_单位编号"

            ' The final stage renames 客户 to 客户名称, the column name the grid, chart and drill-down
            ' read. It also applies the customer or category filter again to the outer result.
            SQLStr = "select kh.客户编号,kh.客户 as 客户名称,kh.上期结存金额,kh.本期发生金额,kh.本期收入金额,本期去零金额 from   (" & SQLStr & ") as kh left join  (" & Qx1 & ") as fkd  " & _
                        " on kh.客户编号=fkd.客户编号"
            If Uc_kh1.GetBh <> "" Then
                SQLStr &= " where kh.客户编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            ElseIf qtj_bh <> "" Then
                SQLStr &= " where kh.客户编号 in (" & qtj_bh & ")"
            End If

            ' The final SQL text is written to the console.
            Console.WriteLine(SQLStr)


            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            If Not IsNothing(dr) Then dr.Close()
            CNmain.RunSql(SQLStr, dr)
            '--提交记录到表格中去--
            Dt = New DataTable
            ' The left joins leave NULL amounts for customers with no matching documents; those
            ' reach the table as they are.
            Dt.Load(dr)
            '--添加几个表格列----------
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            Dt.Columns.Add("本期结存金额", GetType(Decimal))

            '--序号处理---------
            Dim i As Integer
            For i = 0 To Dt.Rows.Count - 1 Step 1
                ' Each amount goes through OC_DbFiledVal_Ret_DecimalVal before the arithmetic. For
                ' example, opening 118, billed 200, received 150 and rounded off 3 gives a closing
                ' balance of 165.
                Dt.Rows(i).Item("序号") = i + 1
                '--本期结存金额--设值=上期结存金额+本期发生金额-本期收入金额-本期去零金额
                Dt.Rows(i).Item("本期结存金额") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("上期结存金额")) + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("本期发生金额")) - _
                                                   OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("本期收入金额")) - _
                                                   OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("本期去零金额"))
            Next
            '--去零处理--
            If chkhide0.Checked Then
                ' Rows with a zero closing balance are deleted when hiding is checked. Rows fresh
                ' from Load are only marked Deleted and stay in the collection, so the index loop
                ' does not skip any.
                For i = 0 To Dt.Rows.Count - 1 Step 1
                    If i > Dt.Rows.Count - 1 Then Exit For
                    If Dt.Rows(i).Item("本期结存金额") = 0 Then Dt.Rows(i).Delete()
                Next
            End If

            ' Every setting must be in place before OC_DT_Add_SumRow and OC_Dt_To_Dgv, because
            ' those two calls build the sum row and the grid from these settings.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            '===2===
            '--设置要求和的列--
            CLass_Dgv.T_Sumcol_Text = SumCols_Name
            CLass_Dgv.T_Sumcol_hjcols = sumcols
            '==添加序号列====
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            ''''''''''
            '----指定发布名(可选)
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            '--添加
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Call Check_Qx()

        Catch ex As Exception
            MsgBox("统计出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(dr) Then
                dr.Close()
            End If
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub Check_Qx()

    End Sub

    ''' <summary>
    ''' Column header clicks are passed by index to the grid helper, which holds the loaded table.
    ''' </summary>
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub


    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' The layout menu opens at the mouse pointer and is keyed by the same grid name used for
        ' printing and loading.
        Dim frmMenu As frmDgvMenu = New frmDgvMenu(Me, Me.DGV, Get_Tab_Dgv_Name, Nothing, Nothing)        '----
        frmMenu.Left = MousePosition.X
        frmMenu.Top = MousePosition.Y
        Call frmMenu.ShowDialog()
        Call frmMenu.Dispose()
        Call Check_Qx()
    End Sub

    ''' <summary>
    ''' The key is form name plus grid name. Print, the layout menu and the grid helper all use it,
    ''' so they share one set of saved grid settings.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String

        Return Me.Name & "." & DGV.Name

    End Function

    ''' <summary>
    ''' Drill-down into the customer's detail report. It reads 客户编号 from the current row, so that
    ''' column must exist in the grid. The detail form is shown first, then given this form's dates
    ''' and customer and made to run its own search.
    ''' </summary>
    Private Sub btnlookmx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click
        Dim KHBH As String = ""
        Dim kHMC As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
        Else
            KHBH = DGV.CurrentRow.Cells("客户编号").Value.ToString
            kHMC = DGV.CurrentRow.Cells("客户名称").Value.ToString
            Dim FrmKhys_qt_sz As New frmreport_khysmx
            If FrmKhys_qt_sz Is Nothing OrElse FrmKhys_qt_sz.IsDisposed = True Then Exit Sub
            FrmKhys_qt_sz.Show()
            FrmKhys_qt_sz.DTPrq1.Value = DTPrq1.Value
            FrmKhys_qt_sz.DTPrq2.Value = DTPrq2.Value
            FrmKhys_qt_sz.Uc_kh1.SetBh(KHBH)
            FrmKhys_qt_sz.Find_sp()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the grid does the same as the detail button.
    ''' </summary>
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Call btnlookmx_Click(DGV, e)
    End Sub

    Private Sub btnlookkh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookkh.Click
        Call Look_kh()
    End Sub

    Private Sub Look_kh()
        ' The customer number of the current row goes to Class_Kh to open that customer's view.
        ' With no current row, only a message is shown.
        If DGV.CurrentRow Is Nothing Then MsgBox("请先在表格中选中客户！", vbInformation) : Exit Sub
        Dim clskh As New Class_Kh
        Call clskh.OPEN_window_KH_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("客户编号").Value.ToString)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp

        ' Only right-clicks are handled; they go to the shared grid context handler with the
        ' screen position of the mouse.
        If e.Button = MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub
End Class
