' Builds a per-supplier payable summary for the DTPrq1 to DTPrq2 range. Find_sp composes one
' nested SQL query that starts from 供应商信息, narrowed to the supplier in Uc_Gys1 or else to the
' category in CmbLb. It left-joins an opening 上期结存金额 and the period sums of 单据金额, 付款金额 and 去零金额
' from 付款单 rows not marked YwDj_Zt.ZFDJ, then runs the query through CNmain. The result goes into
' the shared Dt field, gains 序号 and a computed 本期结存金额, and is handed to the shared CLass_Dgv,
' which fills DGV with a sum row. Print, chart, column settings and header clicks all work off
' DGV, and the detail buttons read the current row's 供应商编号.
Option Compare Text
Public Class frmreport_gysyfzb
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' The permission check runs inside the constructor; when it returns False the form is
        ' closed before it is ever shown.
        If Not OC_Check_Ygqx("报表_供应商应付帐簿/往来明细", True, "") Then
            Me.Close()
        End If
    End Sub
    Private Sub my_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The range defaults to the shared report start and end dates.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Uc_Gys1.Fill_Val(False, CmbLb)
    End Sub
    Private Sub BtnLb_GEt_Click(sender As Object, e As EventArgs) Handles BtnLb_GEt.Click
        Dim Frm As New frmLb
        If Not Frm Is Nothing AndAlso Not Frm.IsDisposed Then
        Else
            Exit Sub
        End If
        Frm.Set_Item_Type = "供应商"
        Frm.Allow_Edit = False
        ' On OK the category list is refilled and the node chosen in the dialog becomes the filter
        ' text.
        If Frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Fill_Gyslb(CmbLb)
            CmbLb.Text = Frm.Get_SelectNode_Text
        Else
            ' On cancel the list is still refilled, and the previous text is kept only if it is
            ' still found in SysVal_Gyslb_name; otherwise the filter is cleared.
            Dim t = CmbLb.Text
            Fill_Gyslb(CmbLb)
            If Check_arr_samp_strval(SysVal_Gyslb_name, t) Then
                CmbLb.Text = t
            Else
                CmbLb.Text = ""
            End If
        End If
        Frm.Dispose()
    End Sub
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The subtitle printed with the grid is the two date pickers' displayed text, one per
        ' line.
        Dim Frm As New frmprndgv(Me.DGV, Get_Tab_Dgv_Name, "供应商应付帐簿", "起始时间:" & Me.DTPrq1.Text & vbCrLf & "终止时间:" & Me.DTPrq2.Text)
        If Not Frm Is Nothing AndAlso Not Frm.IsDisposed Then
        Else
            Exit Sub
        End If
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Private Sub btnchart_Click(sender As Object, e As EventArgs) Handles btnchart.Click
        ' The chart series are the same five amount columns that Find_sp totals, labelled by
        ' 供应商名称; the row count passed is one less than DGV's.
        Chart_Disp(DGV, LBmain.Text, "供应商名称", {"上期结存金额", "本期发生金额", "本期支付金额", "本期去零金额", "本期结存金额"}, DGV.Rows.Count - 1, False)
    End Sub
    ''' <summary>
    ''' Both fields persist between searches: Dt is rebuilt by each Find_sp call, and CLass_Dgv
    ''' keeps the table and grid it was last given, which DGV_ColumnHeaderMouseClick relies on.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Sub Find_sp()
        Dim Sumcol_text = "供应商名称"
        Dim Sumcol_hjcols = {"上期结存金额", "本期发生金额", "本期支付金额", "本期去零金额", "本期结存金额"}
        Dim jzsql = ""
        Dim Dt_jz As String = ""
        Dim rd As System.Data.OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim gys_where As String = ""
            ' A category turns into a subquery over 供应商信息 using OC_Get_lb_Son's list; every later
            ' filter uses it only when Uc_Gys1 has no supplier number, so a chosen supplier always
            ' wins.
            If Me.CmbLb.Text <> "" Then
                gys_where = "select 供应商编号 from 供应商信息 where 类别  in (" & OC_Get_lb_Son(Me.CmbLb.Text, "供应商") & ")"
            End If
            ' Mode 0 derives 上期结存金额 from stored 结帐表_供应商 balances plus any 付款单 rows they don't
            ' cover; any other mode derives it from running totals held on 供应商信息 itself.
            If LOA_Int_sqjc_comput_mode = 0 Then
                Dim Date_Jz = Get_Jz_Date(Me.DTPrq1.Value)
                ' When the balance date is exactly one second before the start, the stored 结余金额
                ' already covers everything earlier, so it is used alone with no 付款单 adjustment.
                If Date_Jz = Me.DTPrq1.Value.AddSeconds(-1) Then
                    jzsql = "select 供应商编号, 结余金额 from 结帐表_供应商 where 结帐日期=###" & Date_Jz.ToString(OC_format_DateTime) & "###"
                    Dt_jz = "select gys.供应商编号, gys.供应商,jzb.结余金额 as 上期结存金额  from 供应商信息 as gys left join (" & jzsql & ") jzb on gys.供应商编号=jzb.供应商编号"
                    If Uc_Gys1.GetBh <> "" Then
                        Dt_jz &= " where gys.供应商编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                    Else
                        If gys_where <> "" Then
                            Dt_jz &= " where gys.供应商编号 in (" & gys_where & ")"
                        End If
                    End If
                ElseIf Date_Jz <> OC_Min_Date Then
                    jzsql = "select 供应商编号,结余金额  "
                    jzsql &= " from 结帐表_供应商 "
                    jzsql &= " where 结帐日期=###" & Date_Jz.ToString(OC_format_DateTime) & "###"
                    If Uc_Gys1.GetBh <> "" Then
                        jzsql &= " and 供应商编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                    Else
                        If gys_where <> "" Then
                            jzsql &= " and 供应商编号 in (" & gys_where & ")"
                        End If
                    End If
                    Dim fkd_sql = "select 单位类型_单位编号 as 供应商编号,sum(单据金额-付款金额-去零金额) as 付款单金额  "
                    fkd_sql &= " from 付款单 "
                    fkd_sql &= " where 日期 > ###" & Date_Jz.ToString(OC_format_DateTime) & "### and 日期< ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                    fkd_sql &= " and  单位类型='供应商' "
                    fkd_sql &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                    If Uc_Gys1.GetBh <> "" Then
                        fkd_sql &= " and  单位类型_单位编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                    Else
                        If gys_where <> "" Then
                            fkd_sql &= " and 单位类型_单位编号 in (" & gys_where & ")"
                        End If
                    End If
                    fkd_sql &= " group by 单位类型_单位编号 "
                    Dt_jz = "select gys.供应商编号, gys.供应商,jzb.结余金额 as 上期结存金额 "
                    Dt_jz &= " from 供应商信息 as gys left join (" & jzsql & ") jzb on gys.供应商编号=jzb.供应商编号"

                    If Uc_Gys1.GetBh <> "" Then
                        Dt_jz &= " where gys.供应商编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                    Else
                        If gys_where <> "" Then
                            Dt_jz &= " where gys.供应商编号 in (" & gys_where & ")"
                        End If
                    End If
                    Select Case LOC_Str_DbType 'SQLSERVER在空值，0的时候也不得分，需要改为0
                        ' Both branches turn a missing balance or a missing gap sum into 0 before
                        ' adding, so a supplier with only one of the two still gets a number.
                        Case "access"
                            Dt_jz = "select kh.供应商编号, kh.供应商,(iif(ISNULL(kh.上期结存金额),0,kh.上期结存金额) +iif(ISNULL(fkd.付款单金额),0,fkd.付款单金额)) as 上期结存金额  from (" & Dt_jz & ") as kh left join (" & fkd_sql & ") fkd on kh.供应商编号=fkd.供应商编号"
                        Case Else
                            Dt_jz = "select kh.供应商编号, kh.供应商,(ISNULL(kh.上期结存金额,0)+ ISNULL(fkd.付款单金额,0)) as 上期结存金额  from (" & Dt_jz & ") as kh left join (" & fkd_sql & ") fkd on kh.供应商编号=fkd.供应商编号"
                    End Select
                Else
                    ' With no usable balance date, 上期结存金额 is only the net of all 付款单 rows before
                    ' the start, and suppliers without such rows get null.
                    Dim fkd_sql = "select 单位类型_单位编号 as 供应商编号,sum(单据金额-付款金额-去零金额) as 付款单金额  "
                    fkd_sql &= " from 付款单 "
                    fkd_sql &= " where  日期< ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                    fkd_sql &= " and  单位类型='供应商' "
                    fkd_sql &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                    If Uc_Gys1.GetBh <> "" Then
                        fkd_sql &= " and 单位类型_单位编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                    Else
                        If gys_where <> "" Then
                            fkd_sql &= " and 单位类型_单位编号 in (" & gys_where & ")"
                        End If
                    End If
                    fkd_sql &= " group by 单位类型_单位编号 "
                    Dt_jz = "select gys.供应商编号, gys.供应商,fkd.付款单金额 as 上期结存金额 "
                    Dt_jz &= " from 供应商信息 as gys left join (" & fkd_sql & ") as fkd on gys.供应商编号=fkd.供应商编号"
                    If Uc_Gys1.GetBh <> "" Then
                        fkd_sql &= " where gys.供应商编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                    Else
                        If gys_where <> "" Then
                            fkd_sql &= " where gys.供应商编号 in (" & gys_where & ")"
                        End If
                    End If
                End If
            Else
                ' Here 上期结存金额 is the supplier's 总金额-已付款-已预付-总去零 minus the net of 付款单 rows dated on
                ' or after the start. Example: totals netting 500 less 120 of such rows give 380.
                Dim fkd_sql = "select 单位类型_单位编号 as 供应商编号,sum(单据金额-付款金额-去零金额) as 付款单金额  "
                fkd_sql &= " from 付款单 "
                fkd_sql &= " where  日期>= ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                fkd_sql &= " and  单位类型='供应商' "
                fkd_sql &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
                If Uc_Gys1.GetBh <> "" Then
                    fkd_sql &= " and 单位类型_单位编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                Else
                    If gys_where <> "" Then
                        fkd_sql &= " and 单位类型_单位编号 in (" & gys_where & ")"
                    End If
                End If
                fkd_sql &= " group by 单位类型_单位编号 "
                '加上付款单，金额应为kh.总金额 - kh.已付款 - kh.已预付 - kh.总去零  
                Select Case LOC_Str_DbType 'SQLSERVER在空值，0的时候也不得分，需要改为0
                    Case "access"
                        ' A supplier with no 付款单 rows would make the subtraction null, so both
                        ' dialects fall back to the totals alone.
                        Dt_jz = "select kh.供应商编号, kh.供应商, ( iif(ISNULL(fkd.付款单金额),kh.总金额-kh.已付款-kh.已预付-kh.总去零,kh.总金额-kh.已付款-kh.已预付-kh.总去零-fkd.付款单金额))    as 上期结存金额 "
                    Case Else
                        Dt_jz = "select kh.供应商编号, kh.供应商, ( ISNULL(kh.总金额-kh.已付款-kh.已预付-kh.总去零-fkd.付款单金额,kh.总金额-kh.已付款-kh.已预付-kh.总去零 )  )      as 上期结存金额 "
                End Select
                Dt_jz &= " from 供应商信息 as kh left join (" & fkd_sql & ") as fkd on kh.供应商编号=fkd.供应商编号"
                If Uc_Gys1.GetBh <> "" Then
                    Dt_jz &= " where kh.供应商编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
                Else
                    If gys_where <> "" Then
                        Dt_jz &= " where kh.供应商编号 in (" & gys_where & ")"
                    End If
                End If
            End If
            '-------------------------------------------
            Dim fkd_sql1 = "select  单位类型_单位编号 as 供应商编号,sum(单据金额) as 本期发生金额 "
            fkd_sql1 &= "  from 付款单 "
            fkd_sql1 &= " where 日期 >= ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            fkd_sql1 &= " and  单位类型='供应商' "
            fkd_sql1 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            If Uc_Gys1.GetBh <> "" Then
                fkd_sql1 &= "  and 单位类型_单位编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
            Else
                If gys_where <> "" Then
                    fkd_sql1 &= "  and 单位类型_单位编号 in (" & gys_where & ")"
                End If
            End If
            fkd_sql1 &= " group by 单位类型_单位编号"
            ' Each period figure is a separate grouped 付款单 subquery bounded inclusively by both
            ' pickers and left-joined onto the previous query, so suppliers with no activity keep
            ' null amounts. 本期发生金额 sums 单据金额, 本期支付金额 sums 付款金额 and 本期去零金额 sums 去零金额.
            Dim Dt_dj = "select gys.*, 本期发生金额 from   (" & Dt_jz & ") as gys left join  (" & fkd_sql1 & ") as fkd   on gys.供应商编号=fkd.供应商编号"
            '-------------------------------------------
            Dim fkd_sql3 = "select 单位类型_单位编号 as 供应商编号,sum(付款金额) as 本期支付金额 "
            fkd_sql3 &= "  from 付款单 "
            fkd_sql3 &= " where 日期 >= ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            fkd_sql3 &= " and  单位类型='供应商' "
            fkd_sql3 &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            If Uc_Gys1.GetBh <> "" Then
                fkd_sql3 &= "  and 单位类型_单位编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
            Else
                If gys_where <> "" Then
                    fkd_sql3 &= "  and 单位类型_单位编号 in (" & gys_where & ")"
                End If
            End If
            fkd_sql3 &= " group by 单位类型_单位编号"
            Dt_dj = "select gys.*, 本期支付金额 from   (" & Dt_dj & ") as gys left join  (" & fkd_sql3 & ") as fkd   on gys.供应商编号=fkd.供应商编号"
            '-------------------------------------------
            Dim Dt_qlje = "select 单位类型_单位编号 as 供应商编号,sum(去零金额) as 本期去零金额 "
            Dt_qlje &= "  from 付款单 "
            Dt_qlje &= " where 日期 >= ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Dt_qlje &= " and  单位类型='供应商' "
            Dt_qlje &= " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            If Uc_Gys1.GetBh <> "" Then
                Dt_qlje &= "  and 单位类型_单位编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
            Else
                If gys_where <> "" Then
                    Dt_qlje &= "  and 单位类型_单位编号 in (" & gys_where & ")"
                End If
            End If
            Dt_qlje &= " group by 单位类型_单位编号"
            ' The final projection renames 供应商 to 供应商名称, the column that the chart and the detail
            ' button read.
            Dt_dj = "select gys.供应商编号,gys.供应商 as 供应商名称,gys.上期结存金额,gys.本期发生金额,gys.本期支付金额,本期去零金额 from   (" & Dt_dj & ") as gys left join  (" & Dt_qlje & ") as fkd   on gys.供应商编号=fkd.供应商编号"
            If Uc_Gys1.GetBh <> "" Then
                Dt_dj &= " where gys.供应商编号='" & Uc_Gys1.GetBh.Replace("'", "''") & "'"
            Else
                If gys_where <> "" Then
                    Dt_dj &= " where gys.供应商编号 in (" & gys_where & ")"
                End If
            End If
            Console.WriteLine(Dt_dj)
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' CNmain.RunSql returns the reader in rd, which is loaded in one pass and closed in
            ' Finally whether or not loading succeeds.
            CNmain.RunSql(Dt_dj, rd)
            Dt = New DataTable
            Dt.Load(rd)

            ' 序号 is inserted as the first column and numbered from 1 in row order.
            Dt.Columns.Add("序号", GetType(Int32)).SetOrdinal(0)
            Dt.Columns.Add("本期结存金额", GetType(Decimal))
            For i = 0 To Dt.Rows.Count - 1
                Dt.Rows(i).Item("序号") = i + 1
                ' 本期结存金额 = 上期结存金额 + 本期发生金额 - 本期支付金额 - 本期去零金额, each value read through
                ' OC_DbFiledVal_Ret_DecimalVal because left-joined columns can be null. Example:
                ' 130 + 50 - 40 - 2 = 138.
                Dt.Rows(i).Item("本期结存金额") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("上期结存金额")) + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("本期发生金额")) - OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("本期支付金额")) - OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i).Item("本期去零金额"))
            Next
            ' With chkhide0 checked, rows whose computed closing balance equals zero are deleted
            ' before binding; the loop bound is checked again on each pass in case the row
            ' collection has shrunk.
            If chkhide0.Checked Then
                For i = 0 To Dt.Rows.Count - 1
                    If i > Dt.Rows.Count - 1 Then
                        Exit For
                    End If
                    If Dt.Rows(i).Item("本期结存金额") = 0 Then
                        Dt.Rows(i).Delete()
                    End If
                Next
            End If

            ' CLass_Dgv gets the table, the grid and the columns to total before the sum row is
            ' added and the grid is filled; Check_Qx then runs against the columns just built.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
        Catch ex As Exception
            ' Any failure while building the query, loading or binding is shown with the exception
            ' message.
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' rd stays Nothing if the query never ran, hence the check before closing.
            If Not IsNothing(rd) Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        ' Set_DGV_YgQx is called with two empty arrays; this is re-run after each search and after
        ' the column settings dialog, because both can rebuild DGV's columns.
        Set_DGV_YgQx(DGV, {}, {})
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        ' The settings dialog opens at the mouse pointer and receives the same table key that
        ' printing and CLass_Dgv use.
        Dim FrmObj As New frmDgvMenu(Me, Me.DGV, Me.Get_Tab_Dgv_Name, Nothing, Nothing)
        FrmObj.Left = MousePosition.X
        FrmObj.Top = MousePosition.Y
        FrmObj.ShowDialog()
        FrmObj.Dispose()
        Check_Qx()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        ' Form name plus "." plus grid name is the single key passed to the print form, CLass_Dgv
        ' and frmDgvMenu, so all three refer to this grid the same way.
        Return Me.Name & "." & Me.DGV.Name
    End Function
    Private Sub btnlookmx_Click(sender As System.Object, e As System.EventArgs) Handles Btnlookmx.Click
        Dim Gys_bh As String = "", Gys_mc As String = ""
        If IsNothing(Me.DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' Both cells come from the summary query's 供应商编号 and 供应商名称 columns.
        Gys_bh = Me.DGV.CurrentRow.Cells("供应商编号").Value.ToString
        Gys_mc = Me.DGV.CurrentRow.Cells("供应商名称").Value.ToString
        Dim Frm As New frmreport_gysyfmx
        If Not Frm Is Nothing AndAlso Not Frm.IsDisposed Then
        Else
            Exit Sub
        End If
        ' The detail form is shown non-modally first, then given this form's dates and the row's
        ' supplier, and its Find_sp is called directly so it opens already filled.
        Frm.Show()
        Frm.DTPrq1.Value = Me.DTPrq1.Value
        Frm.DTPrq2.Value = Me.DTPrq2.Value
        Frm.Uc_Gys1.SetBh(Gys_bh)
        Frm.Find_sp()
    End Sub
    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        ' Double-clicking anywhere on the grid reuses the detail button, including its message
        ' when no row is current.
        btnlookmx_Click(Me.DGV, e)
    End Sub
    Private Sub btnlookgys_Click(sender As System.Object, e As System.EventArgs) Handles btnlookgys.Click
        Look_Gys()
    End Sub
    Private Sub Look_Gys()
        If Me.DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中供应商！", MsgBoxStyle.Information)
            Exit Sub
        Else
            Dim Gys_Obj As New Class_GYS
            ' The supplier number is read through the current row's index into DGV.Rows.
            Gys_Obj.OPEN_window_GYS_Look(Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("供应商编号").Value.ToString)
        End If
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only the right mouse button passes the event on to the shared grid handler.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
