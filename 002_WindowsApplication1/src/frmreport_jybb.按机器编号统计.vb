' Builds the per-machine cash summary shown in the report grid from the [出入金记录] table, for the
' chosen date range and optionally one store. TJ_Jqbh reads the distinct machine numbers and, for
' each one, runs a grouped query by document type to fill one totals row. It then runs one query
' per settlement method to add a sum row for each method. It keeps running totals across machines
' for the closing rows, rebuilds the form's dt table and binds it to DGV. Option Compare Text
' makes the string comparisons here, such as the store-name filter and the 会员卡 test, ignore case.
Option Compare Text
Imports WindowsApplication1.LSD_JH_XSTH_BLL
Imports WindowsApplication1.YgxxBll
Imports WindowsApplication1.DJYWLX
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.OEM_NORLEREL
Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every query below uses the same filters: BETWEEN makes the date range include both ends, and
    ''' the store filter applies only when the combo is neither blank nor 所有门店. Each machine
    ''' produces a totals row, one row per settlement method, an optional 实收金额 row and a trailing
    ''' call with an empty number, followed at the end by 总计 and possibly 实收总计.
    ''' </summary>
    Private Sub TJ_Jqbh()
        Me.lbssje_readme.Visible = True
        ' Per-machine accumulators, reset before each machine's type loop. Sr_xs is later reused
        ' to hold each settlement method's sum.
        Dim Sr_xs = 0D, Sr_th = 0D, Sr_cj = 0D, Sr_rj = 0D, Sr_hycz = 0D, Sr_iccz = 0D, Sr_pf = 0D, Sr_jh = 0D, Sr_zsyh = 0D, Sr_zsyf = 0D, sr_zzd_sk = 0D, sr_zzd_fk = 0D, sr_qt = 0D
        Dim RdrQuery As OleDb.OleDbDataReader = Nothing
        Dim RdrQuery_1 As OleDb.OleDbDataReader = Nothing
        Dim RdrQuery_2 As OleDb.OleDbDataReader = Nothing
        Dim tjbh As OleDb.OleDbDataReader = Nothing
        Dim Sql As String = ""
        ' hj_sjje sums the settlement-method amounts over all machines, excluding 会员卡; hj_xj sums
        ' every machine's 小计. The two are compared to decide whether the 实收总计 row is added.
        Dim hj_sjje As Decimal = 0D
        Dim ls_sjje As Decimal() = New Decimal(Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)) {}
        Dim hj_xj As Decimal = 0


        Try
            ' A new table replaces dt on every run, so a second run does not stack rows on the
            ' previous result. The column names added here must match the names used for the DGV
            ' formatting below.
            dt = New DataTable
            dt.Columns.Add("机器编号", GetType(String))
            dt.Columns.Add("小计", GetType(Decimal))
            dt.Columns.Add("销售", GetType(Decimal))
            dt.Columns.Add("退货", GetType(Decimal))
            dt.Columns.Add("出金", GetType(Decimal))
            dt.Columns.Add("入金", GetType(Decimal))
            dt.Columns.Add("会员充值", GetType(Decimal))
            dt.Columns.Add("IC卡充值", GetType(Decimal))
            dt.Columns.Add("批销", GetType(Decimal))
            dt.Columns.Add("采购", GetType(Decimal))
            dt.Columns.Add("其它收入", GetType(Decimal))
            dt.Columns.Add("费用支出", GetType(Decimal))
            dt.Columns.Add("收款单", GetType(Decimal))
            dt.Columns.Add("付款单", GetType(Decimal))
            dt.Columns.Add("其它", GetType(Decimal))

            Sql = "select distinct 机器编号  from [出入金记录]  "
            Sql &= " where [日期] between ###" & Me.DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
            ' The store name has its apostrophes doubled so a name containing ' stays inside the
            ' SQL literal; the machine number and method values below are handled the same way.
            If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                Sql &= " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            ' Blank machine numbers are excluded, so records without a machine never get a
            ' section.
            Sql &= " and 机器编号 <>''"
            Sql &= " order by 机器编号"
            If Not IsNothing(RdrQuery) Then
                RdrQuery.Close()
            End If

            Call Mdl_数据库相关.CNmain.RunSql(Sql, RdrQuery)

            ' RdrQuery stays open for the whole outer loop, while RdrQuery_1 and tjbh are closed
            ' and reopened for each inner query.
            Do Until RdrQuery.Read = False

                Sql = "select 单据类型,sum([金额]) as [hj]  from [出入金记录] "
                Sql &= " where [日期] between ###" & Me.DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                    Sql &= " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                End If
                Sql &= " and [机器编号]='" & Replace(RdrQuery("机器编号") & "", "'", "''") & "'"
                Sql &= " group by [单据类型]"
                If Not IsNothing(RdrQuery_1) Then
                    RdrQuery_1.Close()
                End If
                Call Mdl_数据库相关.CNmain.RunSql(Sql, RdrQuery_1)
                ' The helper is called with the machine number when the machine has no records of
                ' any type; execution continues, so a zero-filled totals row is still added for
                ' that machine.
                If Not RdrQuery_1.HasRows Then
                    TJ_Jqbh_Add_Emp_Row(Me.dt, RdrQuery("机器编号"))
                End If
                Sr_xs = 0 : Sr_th = 0 : Sr_cj = 0 : Sr_rj = 0 : Sr_hycz = 0 : Sr_iccz = 0 : Sr_pf = 0 : Sr_jh = 0 : sr_qt = 0 : Sr_zsyf = 0
                sr_zzd_sk = 0 : sr_zzd_fk = 0 : Sr_zsyh = 0
                ' GROUP BY returns at most one row per document type, so most cases assign their
                ' value. The Qcjz and Else cases use += because every unlisted type falls into the
                ' same 其它 bucket.
                Do Until Not RdrQuery_1.Read

                    Select Case RdrQuery_1("单据类型")
                        Case YwDj_Type.Lsd '临时单
                            Sr_xs = RdrQuery_1("hj")
                        Case YwDj_Type.Lsthd '临时退货单
                            ' Values of 退货, 出金, 费用支出, 采购 and 付款单 are multiplied by -1 here and
                            ' then subtracted in 小计, so each stored sum still enters 小计 with its
                            ' own sign. For example, 临时单 500 and 临时退货单 -50 give Sr_th = 50 and 小计
                            ' = 500 - 50 = 450.
                            Sr_th = RdrQuery_1("hj") * -1
                        Case YwDj_Type.Cj '出金
                            Sr_cj = RdrQuery_1("hj") * -1
                        Case YwDj_Type.Rj '入金
                            Sr_rj = RdrQuery_1("hj")
                        Case YwDj_Type.Hycz '会员充值
                            Sr_hycz = RdrQuery_1("hj")
                        Case YwDj_Type.ICcz 'IC卡充值
                            Sr_iccz = RdrQuery_1("hj")
                        Case YwDj_Type.Qtsr '其他收入
                            ' 其它收入 and 费用支出 are filled only when this check returns True.
                            ' Otherwise they stay 0 and drop out of 小计, so the subtotal differs
                            ' with the same data.
                            If QEM_NORLEREL_Check_look_qtsr_qx() Then
                                Sr_zsyh = RdrQuery_1("hj")
                            End If
                        Case YwDj_Type.Fyzc '费用支出
                            If QEM_NORLEREL_Check_look_qtsr_qx() Then
                                Sr_zsyf = RdrQuery_1("hj") * -1
                            End If
                        Case YwDj_Type.Pf_zsd '批发 
                            ' 批销 and 收款单 are gated the same way by the customer check. 采购 and 付款单
                            ' have no such check.
                            If QEM_NORLEREL_Check_look_kh_qx() Then
                                Sr_pf = RdrQuery_1("hj")
                            End If
                        Case YwDj_Type.Jh_zsd '进货 
                            Sr_jh = RdrQuery_1("hj") * -1
                        Case YwDj_Type.Skd 'SKD收款单
                            If QEM_NORLEREL_Check_look_kh_qx() Then
                                sr_zzd_sk = RdrQuery_1("hj")
                            End If
                        Case YwDj_Type.Fkd 'F付款单
                            sr_zzd_fk = RdrQuery_1("hj") * -1
                        Case YwDj_Type.Qcjz '期初数值
                            sr_qt += RdrQuery_1("hj")
                        Case Else
                            sr_qt += RdrQuery_1("hj")
                    End Select

                Loop


                Dim new_r = dt.NewRow
                new_r("机器编号") = RdrQuery("机器编号")
                new_r("销售") = Sr_xs
                new_r("退货") = Sr_th
                new_r("出金") = Sr_cj
                new_r("入金") = Sr_rj
                new_r("会员充值") = Sr_hycz
                new_r("IC卡充值") = Sr_iccz
                new_r("批销") = Sr_pf
                new_r("采购") = Sr_jh
                new_r("其它收入") = Sr_zsyh
                new_r("费用支出") = Sr_zsyf
                new_r("收款单") = sr_zzd_sk
                new_r("付款单") = sr_zzd_fk
                new_r("其它") = sr_qt

                ' This subtotal uses only the bucketed and permission-filtered values. The
                ' settlement-method sums below query all amounts without these checks, which is
                ' why 总计 and 实收总计 can disagree.
                new_r("小计") = Sr_xs - Sr_th - Sr_cj + Sr_rj + Sr_hycz + Sr_iccz - Sr_jh - Sr_zsyf + Sr_pf + Sr_zsyh + sr_zzd_sk - sr_zzd_fk + sr_qt

                ' hj_xj becomes the 总计 row after all machines are processed.
                hj_xj += new_r("小计")

                dt.Rows.Add(new_r)
                Dim ssje_qj As Decimal = 0.0#
                Dim ssje_yn As Boolean = False
                ' The settlement methods are listed per machine, using the same date and store
                ' filters as the totals query.
                Sql = "select distinct 结算方式 from [出入金记录] "
                Sql &= " where [日期] between ###" & Me.DTPrq1.Value().ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                    Sql &= " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                End If
                Sql &= " and [机器编号]='" & Replace(RdrQuery("机器编号") & "", "'", "''") & "'"
                Sql &= " order by [结算方式]"
                If Not IsNothing(tjbh) Then
                    tjbh.Close()
                End If
                Call Mdl_数据库相关.CNmain.RunSql(Sql, tjbh)

                Do Until tjbh.Read = False
                    Sr_xs = 0 : Sr_th = 0 : Sr_cj = 0 : Sr_rj = 0 : Sr_hycz = 0
                    ' This sum has no document-type filter, so it covers every record for this
                    ' machine and method in the range.
                    Sql = "select    sum([金额]) as [hj] from [出入金记录] "
                    Sql &= " where [日期] between ###" & Me.DTPrq1.Value().ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    Sql &= " and [结算方式]='" & Replace(tjbh("结算方式") & "", "'", "''") & "'"
                    If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then
                        Sql &= " and [门店名称]='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                    End If
                    Sql &= " and [机器编号]='" & Replace(RdrQuery("机器编号") & "", "'", "''") & "'"
                    If Not IsNothing(RdrQuery_1) Then
                        RdrQuery_1.Close()
                    End If

                    Call Mdl_数据库相关.CNmain.RunSql(Sql, RdrQuery_1)
                    ' The sum query returns a single row, so this loop leaves Sr_xs holding that
                    ' one value.
                    Do Until RdrQuery_1.Read = False
                        Sr_xs = RdrQuery_1("hj")
                    Loop


                    Dim new_r_1 = dt.NewRow
                    ' The method name is wrapped in 【】 and placed in the machine-number column, so
                    ' it reads as a sub-row under the machine. Only 小计 is filled; the other
                    ' columns stay empty.
                    new_r_1("机器编号") = "【" & tjbh("结算方式") & "】"
                    new_r_1("小计") = Sr_xs
                    dt.Rows.Add(new_r_1)
                    ' 会员卡 amounts are left out of both the per-machine and the overall received
                    ' totals, and they only set a flag. For example, 现金 300 plus 会员卡 100 gives
                    ' 实收金额 300.
                    If tjbh("结算方式") <> "会员卡" Then
                        ssje_qj += Sr_xs
                        hj_sjje += Sr_xs
                    Else
                        ssje_yn = True
                    End If
                Loop
                ' The 实收金额 row is added only when a 会员卡 method occurred, since otherwise it would
                ' equal the sum of the method rows already shown.
                If ssje_yn = True Then
                    Dim new_r_1 = dt.NewRow
                    new_r_1("机器编号") = "*实收金额*"
                    new_r_1("小计") = ssje_qj
                    dt.Rows.Add(new_r_1)
                End If

                ' The helper is called with an empty number after each machine block, before the
                ' next machine begins.
                Call TJ_Jqbh_Add_Emp_Row(Me.dt, "")

            Loop


            Dim new_r_Total = dt.NewRow
            new_r_Total("机器编号") = "总计"
            new_r_Total("小计") = hj_xj
            dt.Rows.Add(new_r_Total)
            ' 实收总计 appears only when the sum of all machines' 小计 differs from the non-会员卡
            ' settlement total.
            If hj_xj <> hj_sjje Then
                new_r_Total = dt.NewRow
                new_r_Total("机器编号") = "*实收总计*"
                new_r_Total("小计") = hj_sjje
                dt.Rows.Add(new_r_Total)
            End If


            ' Clearing DataSource first makes the grid rebind and regenerate its columns from the
            ' new dt. The columns are looked up by name below, so a missing name throws and lands
            ' in the Catch.
            Me.DGV.DataSource = Nothing
            Me.DGV.DataSource = dt

            Me.DGV.Columns("机器编号").Width = 100
            Me.DGV.Columns("机器编号").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Me.DGV.Columns("销售").Width = 100
            ' Every amount column shares the LOA_Str_dj_xsd format and right alignment, while the
            ' machine-number column is centred.
            Me.DGV.Columns("销售").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("销售").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("退货").Width = 100
            Me.DGV.Columns("退货").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("退货").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("出金").Width = 100
            Me.DGV.Columns("出金").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("出金").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("入金").Width = 100
            Me.DGV.Columns("入金").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("入金").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("会员充值").Width = 100
            Me.DGV.Columns("会员充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("会员充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("IC卡充值").Width = 100
            Me.DGV.Columns("IC卡充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("IC卡充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("批销").Width = 100
            Me.DGV.Columns("批销").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("批销").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("采购").Width = 100
            Me.DGV.Columns("采购").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("采购").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("其它收入").Width = 100
            Me.DGV.Columns("其它收入").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("其它收入").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("费用支出").Width = 100
            Me.DGV.Columns("费用支出").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("费用支出").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("收款单").Width = 100
            Me.DGV.Columns("收款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("收款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("付款单").Width = 100
            Me.DGV.Columns("付款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("付款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("其它").Width = 100
            Me.DGV.Columns("其它").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("其它").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Me.DGV.Columns("小计").Width = 100
            Me.DGV.Columns("小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            Me.DGV.Columns("小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
            ' On any error the user sees the message. The grid keeps its previous binding, since
            ' the error is raised before DGV is rebound, and Finally still closes the readers.
            MessageBox.Show("统计失败！" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            ' All three readers are closed whether the run succeeds or fails, because each may
            ' still be open from its last reuse.
            If Not IsNothing(RdrQuery) Then
                RdrQuery.Close()
            End If
            If Not IsNothing(tjbh) Then
                tjbh.Close()
            End If
            If Not IsNothing(RdrQuery_1) Then
                RdrQuery_1.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Adds one row holding the given staff number and the name looked up for it. The dt passed in
    ''' must have 工号 and 姓名 columns, so it cannot be the per-machine table built above.
    ''' </summary>
    Private Sub Tj_ywy_Add_Emp_Row(ByVal dt As DataTable, ByVal ywy As String)
        Dim new_r = dt.NewRow
        new_r("工号") = ywy
        new_r("姓名") = OC_Get_Ygname_From_Gh(ywy)
        dt.Rows.Add(new_r)
    End Sub

End Class
