' Queries web-shop order lines from 微商城_订单明细表 joined to 微商城_订单总表 and shows them in DGV, either one
' row per order line (find_mx) or summed per product (find_tj). Both build the same WHERE clause
' from the status in curr_jd and, when panselect is visible, from the filter controls. They then
' wrap it in an outer query that joins bookinfo for product columns, and CLass_Dgv fills the
' shared Dt and adds numbering, a total row and a select column. The status buttons set curr_jd
' before calling Find_sp, and btn_set_color highlights the button that matches curr_jd. Option
' Compare Text makes the string comparisons here case-insensitive, including Select Case on
' curr_jd and the checks on cmblock.Text.
Option Compare Text

Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg

Partial Public Class frmset_hyxcx_order_list
    Inherits Form

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a '...' SQL literal. For example,
    ''' O'Neil becomes O''Neil, which the database reads back as the original text.
    ''' </summary>
    Private Function Sql_Quote(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' Lists matching order lines newest first, one grid row per line, with header fields such as
    ''' delivery address and tracking number copied onto each line. The SQL is built in two layers:
    ''' SqlStr is the capped and filtered inner query, and Sql_mx selects from it and adds product
    ''' data from bookinfo.
    ''' </summary>
    Private Sub find_mx()
        ' These columns get totals in the sum row, and find_tj uses the same list, so both views
        ' total the same amounts.
        Dim sc1() As String = {"数量", "金额小计",
                               "减免金额", "实收金额"}
        Dim settlement_way As String = ""


        Dim Dr As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The 3000-row cap is on this inner query, which is ordered newest first. The sort added
            ' later only orders the rows already kept.
            SqlStr = "select top 3000 mx.*, " &
                        " zb.下单时间,zb.会员卡号,zb.进度,zb.进度时间,zb.支付方式,zb.配送方式,zb.配送金额," &
                        "zb.省,zb.市,zb.区,zb.收件地址,zb.收件电话,zb.收件手机,zb.收件人,zb.收款时间," &
                        "zb.备注 as 订单备注,zb.销售单号,zb.物流公司,zb.物流单号,zb.发货时间"

            ' The header columns come only through zb. A detail line whose 单据编号 has no header row
            ' still joins, but its header fields are null.
            SqlStr = SqlStr & " from 微商城_订单明细表 as mx left join 微商城_订单总表 as  zb  on mx.单据编号=zb.单据编号"

            ' Every branch appends a WHERE clause, so each filter below can start with " and".
            ' Grouped statuses such as 已取消 and 已退货 match both values, whichever one is in curr_jd.
            Select Case curr_jd
                Case "拼团中"
                    SqlStr = SqlStr & " where zb.进度 ='拼团中'"
                Case "待支付"
                    SqlStr = SqlStr & " where zb.进度 ='待支付'"
                Case "待发货"
                    SqlStr = SqlStr & " where zb.进度 ='待发货'"
                Case "待收货"
                    SqlStr = SqlStr & " where zb.进度 ='待收货'"

                Case "待提货"
                    SqlStr = SqlStr & " where zb.进度 ='待提货'"
                Case "已收货"
                    SqlStr = SqlStr & " where zb.进度 ='已收货'"
                Case "已取消", "已退货"
                    SqlStr = SqlStr & " where zb.进度 in ('已取消','已退货')"
                Case "申请取消", "申请退货"
                    SqlStr = SqlStr & " where zb.进度 in ('申请取消','申请退货')"
                Case "已完结"
                    SqlStr = SqlStr & " where zb.进度 ='已完结'"

                Case Else

                    ' This is the "all" view (curr_jd is ""). The checkbox hides finished and
                    ' cancelled orders, but 已退货 orders still appear.
                    If chkalljd_already_end_no_disp.Checked = True Then
                        SqlStr = SqlStr & " where (zb.进度 <> '已完结' and zb.进度 <> '已取消')"
                    Else
                        ' This is an always-true condition, so the " and" filters that follow
                        ' still form valid SQL when no status is chosen.
                        SqlStr = SqlStr & " where 1=1"
                    End If

            End Select
            ' These filters apply only while the search panel is shown. With the panel hidden,
            ' only the status filter limits the rows.
            If panselect.Visible Then
                ' Both dates are formatted with OC_format_DateTime and compared with BETWEEN, so
                ' both ends of the range are included.
                SqlStr = SqlStr & " and zb.[下单时间] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

                If txthykh.Text <> "" Then
                    SqlStr = SqlStr & " and zb.会员卡号 ='" & Sql_Quote(txthykh.Text) & "'"

                End If

                If txtdjbh.Text <> "" Then
                    SqlStr = SqlStr & " and zb.单据编号 ='" & Sql_Quote(txtdjbh.Text) & "'"

                End If

                If cmbshe.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[省] = '" & Sql_Quote(cmbshe.Text) & "'"

                End If
                If cmbshi.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[市] = '" & Sql_Quote(cmbshi.Text) & "'"

                End If
                If cmbqu.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[区] = '" & Sql_Quote(cmbqu.Text) & "'"

                End If
                If txtaddress.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[收件地址] like '%" & Sql_Quote(txtaddress.Text) & "%'"

                End If

                If txtsjr_xm.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[收件人] like '%" & Sql_Quote(txtsjr_xm.Text) & "%'"

                End If
                If txtsjr_sj.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[收件手机] like '%" & Sql_Quote(txtsjr_sj.Text) & "%'"

                End If

                ' The barcode and product-name filters go to bookinfo through a subquery on bkid,
                ' because the detail table holds only bkid.
                If txttxm.Text <> "" Or txtspmc.Text <> "" Then
                    Dim SqlStr1 As String
                    SqlStr1 = ""
                    If txttxm.Text <> "" Then
                        SqlStr1 = SqlStr1 & " and 条形码 like '%" & Sql_Quote(txttxm.Text) & "%'"
                    End If
                    If txtspmc.Text <> "" Then
                        SqlStr1 = SqlStr1 & " and 品名 like '%" & Sql_Quote(txtspmc.Text) & "%'"
                    End If
                    ' The first " and" always comes from whichever condition was added first, so
                    ' it becomes " where". For example, " and 条形码 like '%12%' and 品名 like '%x%'"
                    ' becomes " where 条形码 like '%12%' and 品名 like '%x%'".
                    SqlStr1 = Replace(SqlStr1, "and", "where", 1, 1, vbTextCompare)
                    SqlStr1 = "select bkid from bookinfo  " & SqlStr1
                    SqlStr = SqlStr & " and mx.bkid in (" & SqlStr1 & ")"
                End If

                ' Any other cmblock text, including empty, adds no lock filter.
                If cmblock.Text = "已锁单" Then
                    SqlStr = SqlStr & " and zb.[锁单] = 1"
                End If

                If cmblock.Text = "未锁单" Then
                    SqlStr = SqlStr & " and zb.[锁单] = 0"
                End If

                ' When chksd_sdmc_findmode_1 is unchecked the name is matched as a substring; when
                ' checked it must match exactly.
                If cmbsd_sdmc.Text <> "" Then
                    If chksd_sdmc_findmode_1.Checked = False Then
                        SqlStr = SqlStr & " and zb.书单名称 like '%" & Sql_Quote(cmbsd_sdmc.Text) & "%'"
                    Else : SqlStr = SqlStr & " and zb.书单名称 = '" & Sql_Quote(cmbsd_sdmc.Text) & "'"

                    End If

                End If

                If cmbsd_xx.Text <> "" Then

                    SqlStr = SqlStr & " and zb.学校  = '" & Sql_Quote(cmbsd_xx.Text) & "'"

                End If

                If cmbsd_xsnj.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[学生年级] = '" & Sql_Quote(cmbsd_xsnj.Text) & "'"

                End If

                If cmbsd_xsbj.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[学生班级] = '" & Sql_Quote(cmbsd_xsbj.Text) & "'"

                End If

                If cmbsd_xsxm.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[学生姓名] like  '%" & Sql_Quote(cmbsd_xsxm.Text) & "%'"

                End If

                If cmbpsmode.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[配送方式] = '" & Sql_Quote(cmbpsmode.Text) & "'"

                End If

                If txtsd_xsdh.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[学生电话] = '" & Sql_Quote(txtsd_xsdh.Text) & "'"
                End If

            End If

            ' This ORDER BY sits inside the subquery together with TOP 3000, so it decides which
            ' 3000 lines are kept.
            SqlStr = SqlStr & " order by zb.下单时间 desc,mx.单据编号 desc"

            Dim Sql_mx As String
            ' The inner query renames zb.备注 to 订单备注 so that mx.备注 here is the line remark and
            ' mx.订单备注 is the order remark. sp.单价 appears as 原价 next to the line's own 单价.
            Sql_mx = "select mx.会员卡号,mx.单据编号,mx.下单时间,mx.进度,mx.进度时间,mx.支付方式,mx.配送方式, mx.bkid,sp.条形码,sp.品名,sp.单位,mx.规格,sp.单价 as 原价,mx.单价,mx.数量,mx.金额小计,mx.减免金额,mx.实收金额,mx.备注,mx.配送金额,mx.省,mx.市,mx.区,mx.收件地址,mx.收件电话,mx.收件手机,mx.收件人,mx.收款时间,mx.订单备注,mx.销售单号,mx.物流公司,mx.物流单号,mx.发货时间"

            ' The bookinfo join is a left join, so lines whose bkid has no product row are kept,
            ' with empty product columns.
            Sql_mx = Sql_mx & " from (" & SqlStr & " ) as mx left join bookinfo as sp on mx.bkid=sp.bkid"

            Sql_mx = Sql_mx & " order by mx.下单时间 desc,mx.单据编号 desc "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' RunSql opens Dr on the final query. Dr must stay open until OC_SQLreader_fill_DT has
            ' read it, and the Finally block closes it afterwards.
            CNmain.RunSql(Sql_mx.ToString, Dr)

            ' Dt is a new table on every search, so rows from an earlier search never carry over.
            Dt = New DataTable
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = Dr
                .OC_SQLreader_fill_DT()

                .T_Dgv = DGV
                ' The sum row puts its label in the 会员卡号 column and totals the columns in sc1.
                .T_Sumcol_Text = "会员卡号"
                .T_Sumcol_hjcols = sc1
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .OC_Dt_Add_No()
                .T_table_Name = Get_Tab_Dgv_Name()
                .OC_DT_Add_SumRow()
                .OC_Dt_Add_Select()
                .OC_Dt_To_Dgv()
            End With
            DGV.Columns("会员卡号").Width = 120

            DGV.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            DGV.AlternatingRowsDefaultCellStyle.BackColor = OC_DGV_Row13BackColor
            lbmx_djbh_hykh.Text = ""
            ' Clears the order label and calls load_goodslist with an empty argument once the grid
            ' has new rows.
            load_goodslist("")
            disp_order_num()

            ' In WinForms, freezing a column also freezes every column to its left, so the first
            ' two columns stay in place while scrolling sideways.
            DGV.Columns(1).Frozen = True

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            ' This runs whether the query worked or failed. The reader is closed, and the cursor
            ' and progress prompt are reset even when an error message was shown.
            If IsNothing(Dr) = False Then Dr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub


    ''' <summary>
    ''' Totals the same filtered lines per product (bkid) rather than listing them. For example, two
    ''' lines of one bkid with 数量 2 and 3 give one row with 数量 5, and the 金额小计, 减免金额 and 实收金额
    ''' columns are summed the same way.
    ''' </summary>
    Private Sub find_tj()
        Dim sc1() As String = {"数量", "金额小计",
                               "减免金额", "实收金额"}
        Dim Sql As String


        Dim Dr As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The inner query has no TOP, so the totals cover every matching line, not only the
            ' newest 3000.
            SqlStr = "select     mx.bkid, mx.数量, mx.金额小计, mx.减免金额, mx.实收金额 "
            SqlStr = SqlStr & " from 微商城_订单明细表 as mx left join 微商城_订单总表 as  zb  on mx.单据编号=zb.单据编号"
            ' The status and panel filters below must stay the same as in find_mx, so that both
            ' views describe the same set of orders.
            Select Case curr_jd
                Case "拼团中"
                    SqlStr = SqlStr & " where zb.进度 ='拼团中'"
                Case "待支付"
                    SqlStr = SqlStr & " where zb.进度 ='待支付'"
                Case "待发货"
                    SqlStr = SqlStr & " where zb.进度 ='待发货'"
                Case "待收货"
                    SqlStr = SqlStr & " where zb.进度 ='待收货'"
                Case "待提货"
                    SqlStr = SqlStr & " where zb.进度 ='待提货'"
                Case "已收货"
                    SqlStr = SqlStr & " where zb.进度 ='已收货'"
                Case "已取消", "已退货"
                    SqlStr = SqlStr & " where zb.进度 in ('已取消','已退货')"
                Case "申请取消", "申请退货"
                    SqlStr = SqlStr & " where zb.进度 in ('申请取消','申请退货')"
                Case "已完结"
                    SqlStr = SqlStr & " where zb.进度 ='已完结'"

                Case Else

                    If chkalljd_already_end_no_disp.Checked = True Then
                        SqlStr = SqlStr & " where (zb.进度 <> '已完结' and zb.进度 <> '已取消')"
                    Else
                        SqlStr = SqlStr & " where 1=1"
                    End If

            End Select
            If panselect.Visible Then

                SqlStr = SqlStr & " and zb.[下单时间] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

                If txthykh.Text <> "" Then
                    SqlStr = SqlStr & " and zb.会员卡号 ='" & Sql_Quote(txthykh.Text) & "'"

                End If

                If txtdjbh.Text <> "" Then
                    SqlStr = SqlStr & " and zb.单据编号 ='" & Sql_Quote(txtdjbh.Text) & "'"

                End If

                If cmbshe.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[省] = '" & Sql_Quote(cmbshe.Text) & "'"

                End If
                If cmbshi.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[市] = '" & Sql_Quote(cmbshi.Text) & "'"

                End If
                If cmbqu.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[区] = '" & Sql_Quote(cmbqu.Text) & "'"

                End If
                If txtaddress.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[收件地址] like '%" & Sql_Quote(txtaddress.Text) & "%'"

                End If

                If txtsjr_xm.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[收件人] like '%" & Sql_Quote(txtsjr_xm.Text) & "%'"

                End If
                If txtsjr_sj.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[收件手机] like '%" & Sql_Quote(txtsjr_sj.Text) & "%'"

                End If

                If txttxm.Text <> "" Or txtspmc.Text <> "" Then
                    Dim SqlStr1 As String
                    SqlStr1 = ""
                    If txttxm.Text <> "" Then
                        SqlStr1 = SqlStr1 & " and 条形码 like '%" & Sql_Quote(txttxm.Text) & "%'"
                    End If
                    If txtspmc.Text <> "" Then
                        SqlStr1 = SqlStr1 & " and 品名 like '%" & Sql_Quote(txtspmc.Text) & "%'"
                    End If
                    SqlStr1 = Replace(SqlStr1, "and", "where", 1, 1, vbTextCompare)
                    SqlStr1 = "select bkid from bookinfo  " & SqlStr1
                    SqlStr = SqlStr & " and mx.bkid in (" & SqlStr1 & ")"
                End If

                If cmblock.Text = "已锁单" Then
                    SqlStr = SqlStr & " and zb.[锁单] = 1"
                End If

                If cmblock.Text = "未锁单" Then
                    SqlStr = SqlStr & " and zb.[锁单] = 0"
                End If

                If cmbsd_sdmc.Text <> "" Then
                    If chksd_sdmc_findmode_1.Checked = False Then
                        SqlStr = SqlStr & " and zb.书单名称 like '%" & Sql_Quote(cmbsd_sdmc.Text) & "%'"
                    Else : SqlStr = SqlStr & " and zb.书单名称 = '" & Sql_Quote(cmbsd_sdmc.Text) & "'"

                    End If

                End If

                If cmbsd_xx.Text <> "" Then

                    SqlStr = SqlStr & " and zb.学校  = '" & Sql_Quote(cmbsd_xx.Text) & "'"

                End If

                If cmbsd_xsnj.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[学生年级] = '" & Sql_Quote(cmbsd_xsnj.Text) & "'"

                End If

                If cmbsd_xsbj.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[学生班级] = '" & Sql_Quote(cmbsd_xsbj.Text) & "'"

                End If

                If cmbsd_xsxm.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[学生姓名] like  '%" & Sql_Quote(cmbsd_xsxm.Text) & "%'"

                End If

                If cmbpsmode.Text <> "" Then

                    SqlStr = SqlStr & " and zb.[配送方式] = '" & Sql_Quote(cmbpsmode.Text) & "'"

                End If

                If txtsd_xsdh.Text <> "" Then
                    SqlStr = SqlStr & " and zb.[学生电话] = '" & Sql_Quote(txtsd_xsdh.Text) & "'"
                End If

            End If
            Sql = ""

            ' Grouping is done before the bookinfo join, so each bkid gives exactly one row even
            ' when its lines came from many orders.
            Sql = "select bkid,sum(数量) as 数量,sum(金额小计) as 金额小计,sum(减免金额) as 减免金额,sum(实收金额) as 实收金额 "

            Sql = Sql & " from (" & SqlStr & " ) as mx  group by bkid"


            Dim Sql_mx As String

            Sql_mx = "select   mx.bkid,sp.条形码,sp.品名,sp.单位,sp.单价 as 原价 ,mx.数量,mx.金额小计,mx.减免金额,mx.实收金额 "

            Sql_mx = Sql_mx & " from (" & Sql & " ) as mx left join bookinfo as sp on mx.bkid=sp.bkid"

            ' Product rows are sorted by name. Rows whose bkid is not in bookinfo have a null 品名
            ' and sort together.
            Sql_mx = Sql_mx & " order by sp.品名  "

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(Sql_mx.ToString, Dr)

            Dt = New DataTable
            With CLass_Dgv
                .T_Dt = Dt
                .T_SQLreader = Dr
                .OC_SQLreader_fill_DT()

                .T_Dgv = DGV
                ' In this view the sum row's label goes in the 品名 column, because there is no 会员卡号
                ' column.
                .T_Sumcol_Text = "品名"

                .T_Sumcol_hjcols = sc1
                .T_Add_NO = True
                .T_RowHeadersVisible = True
                .OC_Dt_Add_No()
                .T_table_Name = Get_Tab_Dgv_Name()
                .OC_DT_Add_SumRow()
                .OC_Dt_Add_Select()
                .OC_Dt_To_Dgv()
            End With

            DGV.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            DGV.AlternatingRowsDefaultCellStyle.BackColor = OC_DGV_Row13BackColor
            lbmx_djbh_hykh.Text = ""
            load_goodslist("")
            disp_order_num()

        Catch ex As Exception
            MsgBox("查询失败！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            If IsNothing(Dr) = False Then Dr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    ''' <summary>
    ''' Makes the rows of group leaders bold, but only in the visible 拼团中 view. The column 拼团_是否团主
    ''' is read by name, so it must exist in DGV. OC_DbFiledVal_Ret_BooleanVal turns the cell value
    ''' into a Boolean.
    ''' </summary>
    Private Sub dgvpt_myorder_font()
        Dim i As Integer
        If Me.Visible = False Then Exit Sub
        If curr_jd <> "拼团中" Then Exit Sub
        For i = 0 To DGV.Rows.Count - 1
            Dim myval As Boolean
            myval = OC_DbFiledVal_Ret_BooleanVal(DGV.Rows(i).Cells("拼团_是否团主").Value)
            If myval = True Then
                DGV.Rows(i).DefaultCellStyle.Font = New Font("宋体", 11, FontStyle.Bold)
            End If
        Next
    End Sub


    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the grid settings menu at the mouse pointer, with this form, DGV and the grid's table
    ''' name.
    ''' </summary>
    Private Sub btnfk_dgvset_Click(sender As Object, e As EventArgs) Handles btnfk_dgvset.Click

        Dim frm As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        ' A form shown with ShowDialog is only hidden when it closes, not disposed, so it is
        ' disposed here once it returns.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Marks the active status button: all controls in Panjd are first reset to black on dark gray,
    ''' then the one button for curr_jd turns white on green.
    ''' </summary>
    Private Sub btn_set_color()
        Dim common_color As Color
        Dim jd_color As Color

        common_color = Color.White
        jd_color = Color.Green

        For Each ctrl As Control In Panjd.Controls
            ctrl.ForeColor = Color.Black
            ctrl.BackColor = Color.DarkGray
        Next

        ' The branches match the status groups in find_mx. Paired statuses share one button, and
        ' any value without its own case, including "", highlights btnjd_all.
        Select Case curr_jd
            Case "拼团中"
                btnjd_pting.ForeColor = common_color

                btnjd_pting.BackColor = jd_color

            Case "待支付"
                btnjd_wait_pay.ForeColor = common_color

                btnjd_wait_pay.BackColor = jd_color

            Case "待发货"
                btnjd_wait_send.ForeColor = common_color

                btnjd_wait_send.BackColor = jd_color
            Case "待收货"
                btnjd_wait_rec.ForeColor = common_color

                btnjd_wait_rec.BackColor = jd_color
            Case "待提货"
                btnjd_wait_th.ForeColor = common_color

                btnjd_wait_th.BackColor = jd_color
            Case "已收货"
                btnjd_already_rec.ForeColor = common_color

                btnjd_already_rec.BackColor = jd_color
            Case "已取消", "已退货"
                btnjd_already_cancel.ForeColor = common_color

                btnjd_already_cancel.BackColor = jd_color

            Case "申请取消", "申请退货"
                btnjd_sqqx_sqth.ForeColor = common_color

                btnjd_sqqx_sqth.BackColor = jd_color

            Case "已完结"
                btnjd_already_end.ForeColor = common_color

                btnjd_already_end.BackColor = jd_color
            Case Else
                btnjd_all.ForeColor = common_color

                btnjd_all.BackColor = jd_color

        End Select
    End Sub


    ''' <summary>
    ''' The Visible check stops the handler from running while the form is hidden. curr_jd is set
    ''' before Find_sp because the query builders and btn_set_color choose their branch from it.
    ''' </summary>
    Private Sub btnjd_all_Click(sender As Object, e As EventArgs) Handles btnjd_all.Click
        If Me.Visible = False Then Exit Sub
        ' An empty status selects the Case Else branch in the query builders and highlights
        ' btnjd_all.
        curr_jd = ""
        ' The checkbox for hiding finished and cancelled orders only matters in the "all" view, so
        ' it is shown here and hidden by the single-status buttons.
        chkalljd_already_end_no_disp.Visible = True
        Find_sp()
    End Sub

    Private Sub btnjd_pting_Click(sender As Object, e As EventArgs) Handles btnjd_pting.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "拼团中"
        ' 拼团中 is also the only status in which dgvpt_myorder_font bolds the group-leader rows.
        chkalljd_already_end_no_disp.Visible = False
        Find_sp()
    End Sub

    Private Sub btnjd_wait_pay_Click(sender As Object, e As EventArgs) Handles btnjd_wait_pay.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "待支付"
        chkalljd_already_end_no_disp.Visible = False
        Find_sp()
    End Sub

    Private Sub btnjd_wait_send_Click(sender As Object, e As EventArgs) Handles btnjd_wait_send.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "待发货"
        chkalljd_already_end_no_disp.Visible = False
        Find_sp()
    End Sub

End Class
