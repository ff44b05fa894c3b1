' Builds a read-only reminder grid of business counts for the store chosen in cmbStoreName. Load
' fills the store list and the auto-open checkbox, then calls DGV_LoadData. DGV_LoadData rebuilds
' DT through Dgv_Init and runs one count query per reminder item, adding a row per query through
' the shared fields DT, dr, Strsql and a single reader. BtnFind reruns the load for the selected
' store. btnlookmx and a double-click on the grid map the current row's label text to a detail
' search form and preset its filters, so each label written in DGV_LoadData must match a branch in
' btnlookmx exactly.
Option Compare Text
Option Explicit On
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyVal
Public Class FrmStart_Promt

    Private Sub FrmStart_Promt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the store combo first so that the membership check on the next line runs against
        ' the filled item list.
        Call Fill_StoreName(cmbStoreName, True, False, True)
        ' When the current store name is not already among the items, it is added so that setting
        ' Text on the following line shows a real entry.
        If Check_CMB_samp_strval(cmbStoreName, OC_Curr_StoreName) = False Then
            cmbStoreName.Items.Add(OC_Curr_StoreName)
        End If
        cmbStoreName.Text = OC_Curr_StoreName

        ' Turning Checked on here raises CheckedChanged, which writes the same value back through
        ' write_gsxx_simp_para.
        ChkAuto_Open_ywtx.Checked = IIf(LOC_Int_Auto_Open_ywtx = 1, True, False)

        DGV_LoadData()
    End Sub
    ''' <summary>
    ''' These fields are shared by Dgv_Init and DGV_LoadData: DT is replaced on every load, dr is
    ''' reused for each new row and Strsql holds whichever query is being built.
    ''' </summary>
    Dim DT As New DataTable
    Dim dr As DataRow
    Dim Strsql As String = ""
    ''' <summary>
    ''' Creates a fresh two-column table and binds it, so each reload replaces the grid's rows
    ''' instead of appending to them. The bound grid columns take the DataTable column names, which
    ''' is why the later lookups by "项目名称" and "数量" work.
    ''' </summary>
    Private Sub Dgv_Init()
        DT = New DataTable
        DT.Columns.Add("项目名称", GetType(String))
        DT.Columns.Add("数量", GetType(Integer))

        ' Binding has to happen before the column settings below, because DGV.Columns("项目名称") only
        ' exists once DT is the data source.
        DGV.DataSource = DT

        DGV.Columns("项目名称").Width = 400
        DGV.Columns("数量").Width = 80
        DGV.Columns("项目名称").ReadOnly = True
        DGV.Columns("数量").ReadOnly = True
        DGV.Columns("数量").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGV.Columns("数量").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub
    ''' <summary>
    ''' Each block builds a count query, closes the previous reader, runs the query into Rdr, then
    ''' adds one row whose label is the text btnlookmx later matches. Blocks run in a fixed order
    ''' and that order becomes the grid order.
    ''' </summary>
    Private Sub DGV_LoadData()
        ' When this check returns False the method returns before Dgv_Init, so the grid keeps
        ' whatever it showed before.
        If OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") = False Then
            Exit Sub
        End If
        Dim Rdr As OleDbDataReader = Nothing
        Try
            ' Rdr is still Nothing at this point, so the close check that follows has no effect on
            ' the first pass.
            Call Dgv_Init()
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            '###################================================================================##############################
            '新增会员数
            Strsql = "select count(*) as hjsl from 会员信息 "
            ' Limits new members to those whose creation date falls inside today, from 00:00:00 to
            ' 23:59:59.
            Strsql += " where 建卡日期 >= ###" & Get_CurToday_DateAndTime000000.ToString(OC_format_DateTime) & "### and 建卡日期 <= ###" & Get_CurToday_DateAndTime235959.ToString(OC_format_DateTime) & "### "
            ' An empty store text or "所有门店" means no store filter. Any other name is compared with
            ' 门店名称.
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                ' Doubling single quotes keeps the store name inside the SQL string literal, for
                ' example O'Neil becomes O''Neil.
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            ' The previous reader is closed before RunSql reuses the Rdr variable. The same step
            ' recurs before every later query.
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)

            ' count(*) returns exactly one row, so a single Read positions the reader on it before
            ' hjsl is copied into the Integer column.
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "新增会员数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)
            '###################================================================##############################
            '###################================================================##############################
            '有零售欠款的会员个数
            Strsql = "select count(*) as hjsl  from 会员信息 "
            ' Counts members with any positive unpaid retail balance. No date limit applies.
            Strsql += " where 零售未付欠款>0"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)

            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "有零售欠款的会员个数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================##############################
            '###################================================================##############################
            '当天生日的会员个数
            Strsql = "select count(*) as hjsl  from 会员信息 "
            ' The ks* variables hold the start month and day and the js* variables the end month
            ' and day used by the 农历 branch.
            Dim kssryl As Integer = 0, ksysn As Integer = 0, jsryl As Integer = 0, jsysn As Integer = 0
            Dim hy As New Class_hy
            Dim dtpksr As Date = Now
            Dim dtpjsr As Date = Now

            ' Builds today's date as a yyyy-MM-dd string, and VB converts it into the Date
            ' variable, so the time part is midnight.
            dtpksr = DateAndTime.Now.ToString("yyyy") & "-" & DateAndTime.Now.Month.ToString("00") & "-" & DateAndTime.Now.Day.ToString("00")
            ' Start and end are the same day, so the lunar range below collapses to a single month
            ' and day.
            dtpjsr = dtpksr
            ' get_yl_from_yl fills the month and day out-parameters from the date. Those values
            ' feed only the 农历 condition.
            hy.get_yl_from_yl(dtpksr, ksysn, kssryl)
            hy.get_yl_from_yl(dtpjsr, jsysn, jsryl)

            Strsql += " where ( "
            ' Birthdays are compared as month*100+day. On 5 March both bounds are 305, so only
            ' members with 出生日期月=3 and 出生日期日=5 match.
            Strsql += "  ([日期类型] = '阳历' and  (出生日期月*100+出生日期日)>=" & DateAndTime.Now.Month * 100 + DateAndTime.Now.Day & " and (出生日期月*100+出生日期日)<=" & DateAndTime.Now.Month * 100 + DateAndTime.Now.Day & ")"
            ' Members recorded with 日期类型 '农历' are matched against the month and day returned by
            ' get_yl_from_yl instead of today's calendar date.
            Strsql += " or ([日期类型] = '农历' and  (出生日期月*100+出生日期日)>=" & ksysn * 100 + kssryl & " and (出生日期月*100+出生日期日)<=" & jsysn * 100 + jsryl & ")"
            Strsql += " ) "
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)

            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "当天生日的会员个数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)
            '###################================================================##############################

            '###################================================================##############################
            '新增的商品种类
            Strsql = "select count(*) as hjsl from bookinfo "
            ' This query has no store filter, so the new-product count covers all stores.
            Strsql += " where 建档时间 >= ###" & Get_CurToday_DateAndTime000000.ToString(OC_format_DateTime) & "### and 建档时间 <= ###" & Get_CurToday_DateAndTime235959.ToString(OC_format_DateTime) & "### "
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "新增商品种类"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)
            '###################================================================##############################
            '###################================================================##############################
            '***************判断是否显示含有价格的模块***********************************
            If OC_Check_Ygqx("查看商品库存", False, "") = True Then
                '###################================================================##############################
                '最近7天未销售过的商品种类
                Strsql = "select count(*) as hjsl  from bookinfo "
                ' Counts items in stock that have never sold or last sold on or before the end of
                ' the day seven days ago. On the 10th the cutoff is the 3rd at 23:59:59.
                Strsql += " where  ( 最后销售时间 is null or 最后销售时间<='" & Today.AddDays(-7).ToString(OC_format_Date & " 23:59:59") & "' ) and bookinfo.数量>0 "

                If IsNothing(Rdr) = False Then
                    Rdr.Close()
                End If
                CNmain.RunSql(Strsql, Rdr)
                Rdr.Read()
                dr = DT.NewRow
                dr("项目名称") = "最近7天未销售过的商品种类"
                dr("数量") = Rdr("hjsl")
                DT.Rows.Add(dr)
                '###################================================================================##############################
                '###################================================================##############################
                '最近7天需要退货的商品
                Strsql = "select count(*) as hjsl  from bookinfo "
                ' Counts in-stock items whose return date lies between today and seven days ahead,
                ' both ends included.
                Strsql += " where bookinfo.退货日期 >= '" & Now.ToString(OC_format_Date) & "' and 退货日期 <= '" & Now.AddDays(7).ToString(OC_format_Date) & "' and bookinfo.数量>0 "

                If IsNothing(Rdr) = False Then
                    Rdr.Close()
                End If
                CNmain.RunSql(Strsql, Rdr)
                Rdr.Read()
                dr = DT.NewRow
                dr("项目名称") = "最近7天需要退货的商品"
                dr("数量") = Rdr("hjsl")
                DT.Rows.Add(dr)
                '###################================================================##############################
                '###################================================================##############################
                '【数量】小于等于【库存下限】的商品种类
                Strsql = "select count(*) as hjsl  from bookinfo "
                ' The difference must be positive, so stock strictly below the lower limit counts.
                ' With a limit of 10, a stock of 9 is counted and a stock of 10 is not. Only items
                ' with 库存提醒 set are included.
                Strsql += " where bookinfo.库存下限-bookinfo.数量>0 and bookinfo.库存提醒 = true"
                If IsNothing(Rdr) = False Then
                    Rdr.Close()
                End If
                CNmain.RunSql(Strsql, Rdr)
                Rdr.Read()
                dr = DT.NewRow
                dr("项目名称") = "【库存数量】低于设定的下限的商品种类"
                dr("数量") = Rdr("hjsl")
                DT.Rows.Add(dr)
                '###################================================================##############################

                '###################================================================##############################
                '【数量+待审核的进货数】小于等于【库存下限】的商品种类
                Dim tmp_Sql As String
                ' Sums the quantities still on pending purchase detail lines for each bkid. The
                ' result is joined as jhyd.
                tmp_Sql = "select bkid,sum(数量) as 预订数量  from 进货待审核单明细表 "
                tmp_Sql += " group by bkid"
                ' A left join keeps items that have no pending purchase lines, and for those items
                ' jhyd.预订数量 is null.
                Strsql = "select count(*) as hjsl  from bookinfo left join (" & tmp_Sql & ") jhyd on bookinfo.bkid=jhyd.bkid "
                Strsql += " where bookinfo.库存下限-bookinfo.数量-"
                ' The null-to-zero expression depends on LOC_Str_DbType: iif(ISNULL(...)) for
                ' "access", two-argument ISNULL otherwise. With a limit of 10, stock of 6 and 3
                ' pending, 10-6-3=1 counts. With 4 pending the result is 0, so the item does not
                ' count.
                If LOC_Str_DbType = "access" Then
                    Strsql += "(iif(ISNULL(jhyd.预订数量),0,jhyd.预订数量))>0 "
                Else
                    Strsql += "(ISNULL(jhyd.预订数量,0))>0 "
                End If
                Strsql += "   and bookinfo.库存提醒 = true"
                If IsNothing(Rdr) = False Then
                    Rdr.Close()
                End If
                CNmain.RunSql(Strsql, Rdr)
                Rdr.Read()
                dr = DT.NewRow
                dr("项目名称") = "【库存数量+待审核的进货数】低于设定的下限的商品种类"
                dr("数量") = Rdr("hjsl")
                DT.Rows.Add(dr)
                '###################================================================##############################
            End If
            '###################================================================##############################
            '进货待审核单据数
            Strsql = "select count(*) as hjsl  from 进货待审核单总表 "
            ' Only vouchers whose 作废 column equals YwDj_Zt.YXDJ are counted.
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)

            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "进货待审核单据数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================================##############################
            '###################================================================##############################
            '批发待审核单据数
            Strsql = "select count(*) as hjsl  from 批发待审核单总表 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "批发待审核单据数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================##############################
            '###################================================================##############################
            '盘点待审核单据数
            Strsql = "select distinct 单据编号 from 盘点待审核单 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            ' The distinct list is wrapped as a derived table so that count(*) counts voucher
            ' numbers, not detail rows.
            Strsql = "select count(*) as hjsl from (" & Strsql & ") as dj "
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "盘点待审核单据数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================##############################
            '###################================================================##############################
            '报损待审核单据数
            Strsql = "select distinct 单据编号 from 报损待审核单 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            Strsql = "select count(*) as hjsl from (" & Strsql & ") as dj "
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "报损待审核单据数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================##############################
            '###################================================================##############################
            '报溢待审核单据数
            Strsql = "select distinct 单据编号 from 报溢待审核单 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            Strsql = "select count(*) as hjsl from (" & Strsql & ") as dj "
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "报溢待审核单据数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================================##############################
            '###################================================================##############################
            '调拨待审核单据数
            Strsql = "select distinct 单据编号 from 调拨待审核单 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            Strsql = "select count(*) as hjsl from (" & Strsql & ") as dj "
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "调拨待审核单据数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)
            '###################================================================##############################
            '###################================================================##############################
            '转仓_未完成_转入当前门店的单据
            Strsql = "select   distinct 单据编号    from 转仓单 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            Strsql += " and (合计接收数 + 合计拒收数 < 合计数量)"
            ' Only "所有门店" skips the filter here, so an empty store text still adds a filter on
            ' 门店名称=''.
            If Not (cmbStoreName.Text = "所有门店") Then
                ' Selects transfers whose 转入仓库 is a warehouse belonging to the chosen store,
                ' through the 仓库信息 subquery.
                Strsql += " and 转入仓库 in (select 名称 as 转入仓库 from 仓库信息 where 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "')"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)

            dr = DT.NewRow
            dr("项目名称") = "转仓_未完成_转入当前门店的单据"
            Dim tmp_int As Integer = 0
            ' This query returns distinct voucher numbers rather than a count, so the rows are
            ' tallied by reading to the end.
            While (Rdr.Read)
                tmp_int += 1
            End While
            dr("数量") = tmp_int
            DT.Rows.Add(dr)

            ' Same pattern as the inbound query, but it matches 转出仓库 to count unfinished transfers
            ' leaving the chosen store.
            Strsql = "select  distinct 单据编号  from 转仓单 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            Strsql += " and (合计接收数 + 合计拒收数 < 合计数量)"
            If Not (cmbStoreName.Text = "所有门店") Then
                Strsql += " and 转出仓库 in (select 名称 as 转出仓库 from 仓库信息 where 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "')"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)

            dr = DT.NewRow
            dr("项目名称") = "转仓_未完成_从当前门店转出的单据"
            tmp_int = 0
            While (Rdr.Read)
                tmp_int += 1
            End While
            dr("数量") = tmp_int
            DT.Rows.Add(dr)
            '###################================================================##############################
            '###################================================================##############################
            '供应商超期未结清的进货单数
            Strsql = "select count(*) as hjsl  from 进货总表 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            ' A purchase is overdue when its 付款期限 is earlier than the current moment and 应付款 is
            ' not zero.
            Strsql += " and 付款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应付款<>0"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)
            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "供应商超期未结清的进货单数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================##############################
            '###################================================================##############################
            '客户超期未结清的批发单数
            Strsql = "select count(*) as hjsl  from 批发总表 "
            Strsql += " where 作废 = '" & YwDj_Zt.YXDJ & "'"
            ' A wholesale order is overdue when its 收款期限 is earlier than now and 应收款 is not zero.
            Strsql += " and 收款期限<###" & Now.ToString(OC_format_DateTime) & "### and 应收款<>0"
            If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If IsNothing(Rdr) = False Then
                Rdr.Close()
            End If
            CNmain.RunSql(Strsql, Rdr)

            Rdr.Read()
            dr = DT.NewRow
            dr("项目名称") = "客户超期未结清的批发单数"
            dr("数量") = Rdr("hjsl")
            DT.Rows.Add(dr)

            '###################================================================##############################
            If OC_Check_Ygqx("查看客户", False, "") = True Then
                '###################================================================##############################
                '累计欠款超出上限的客户数
                Strsql = "select count(*) as hjsl  from 客户信息 "
                ' Outstanding debt is 总金额-已收款-已预收-总去零. With 1000-600-100-0=300 and a limit of 200
                ' the customer counts.
                Strsql += " where 总金额-已收款-已预收-总去零>欠款上限"
                If Not (cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店") Then
                    Strsql += " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                If IsNothing(Rdr) = False Then
                    Rdr.Close()
                End If
                CNmain.RunSql(Strsql, Rdr)

                Rdr.Read()
                dr = DT.NewRow
                dr("项目名称") = "累计欠款超出上限的客户数"
                dr("数量") = Rdr("hjsl")
                DT.Rows.Add(dr)
                '###################================================================##############################
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reruns the whole load, so a change of store in cmbStoreName only takes effect after this
    ''' click.
    ''' </summary>
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call DGV_LoadData()
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' Passes the grid, a key built from the form and grid names, and the title to the print
        ' form, which is shown modally and then disposed.
        Dim frmP As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "业务提醒", "")
        If frmP Is Nothing OrElse frmP.IsDisposed Then
            Exit Sub
        End If
        frmP.ShowDialog()
        frmP.Dispose()
    End Sub
    ''' <summary>
    ''' Dispatches on the label text in the current row, so each label here must match the text
    ''' DGV_LoadData wrote. A label with no branch does nothing.
    ''' </summary>
    Private Sub btnlookmx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookmx.Click
        If DGV.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim name_str As String = DGV.CurrentRow.Cells("项目名称").Value.ToString
        If name_str = "新增会员数" Then
            Dim frm As New frmhyxx_find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' When Set_Window_Work_State returns False the newly shown form is disposed and no
            ' search runs.
            If frm.Set_Window_Work_State("") = False Then
                frm.Dispose() : Exit Sub
            End If
            ' Presets the creation-date filter to today so the member list matches the 新增会员数
            ' count.
            frm.chkcreat_rq.Checked = True
            frm.DTPcreat_rq1.Value = Get_CurToday_DateAndTime000000()
            frm.DTPcreat_rq2.Value = Get_CurToday_DateAndTime235959()
            frm.Find_hy("sql", "")
        ElseIf name_str = "新增商品种类" Then

            Dim frm As New frmDoc_Find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            If frm.Set_Window_Work_State("") = False Then
                frm.Dispose() : Exit Sub
            End If
            ' Sets the product search control's filters to today's creation window before Find_sp
            ' runs.
            frm.UC_find_windows_sp1.Disp_State_Flag = True
            frm.UC_find_windows_sp1.ChkCreatSj.Checked = True
            frm.UC_find_windows_sp1.DTPCreat_rq1.Value = Get_CurToday_DateAndTime000000()
            frm.UC_find_windows_sp1.DTPCreat_rq2.Value = Get_CurToday_DateAndTime235959()
            frm.Find_sp("sql", "")
        ElseIf name_str = "最近7天未销售过的商品种类" Then
            Dim frm As New frmreport_wxssp
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' Seven days matches the window used by the 最近7天未销售过的商品种类 count.
            frm.Nudday.Value = 7
            frm.Find_sp()
        ElseIf name_str = "最近7天需要退货的商品" Then
            Dim frm As New frmreport_thtx
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.Find_sp()

        ElseIf name_str = "【库存数量】低于设定的下限的商品种类" Then
            Dim frm As New frmreport_kcbj
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.Find_sp()
        ElseIf name_str = "【库存数量+待审核的进货数】低于设定的下限的商品种类" Then
            Dim frm As New frmreport_kcbj
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' Checking chkjhyd is the only difference from the previous branch. It selects the
            ' variant that also includes pending purchases.
            frm.chkjhyd.Checked = True
            frm.Find_sp()
        ElseIf name_str = "进货待审核单据数" Then
            Dim frm As New Frmjh_Find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' The date range is opened from OC_Min_Date to OC_Max_Date, so the pending-voucher
            ' list is not limited by date. The store text is copied across.
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            frm.optdjtype_ydd.Checked = True
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "批发待审核单据数" Then
            Dim frm As New frmpf_find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            frm.optdjtype_ydd.Checked = True
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "盘点待审核单据数" Then
            Dim frm As New FrmKcpd_Find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            frm.optdjtype_ydd.Checked = True
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "调拨待审核单据数" Then
            Dim frm As New frmkcdb_find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            frm.optdjtype_ydd.Checked = True
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "转仓_未完成_从当前门店转出的单据" Then
            Dim frm As New frmkczc_admin
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' With "所有门店" the all-transfers tab is searched. Otherwise the outgoing tab is
            ' searched, in both cases filtered to "等待接收".
            If cmbStoreName.Text = "所有门店" Then
                frm.TabControl1.SelectedTab = frm.TabPage_all
                frm.cmbjszt_all.Text = "等待接收"
                frm.Find_all_sp("sql", "")
            Else
                frm.TabControl1.SelectedTab = frm.TabPage_myzc
                frm.cmbjszt_zc.Text = "等待接收"
                frm.Find_zc_sp("sql", "")
            End If
        ElseIf name_str = "转仓_未完成_转入当前门店的单据" Then
            Dim frm As New frmkczc_admin
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' Mirrors the outgoing branch but opens the incoming tab when a single store is
            ' selected.
            If cmbStoreName.Text = "所有门店" Then
                frm.TabControl1.SelectedTab = frm.TabPage_all
                frm.cmbjszt_all.Text = "等待接收"
                frm.Find_all_sp("sql", "")
            Else
                frm.TabControl1.SelectedTab = frm.TabPage_inmy
                frm.cmbjszt_zr.Text = "等待接收"
                frm.Find_zr_sp("sql", "")
            End If
        ElseIf name_str = "报损待审核单据数" Then
            Dim frm As New frmkcbs_Find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            frm.optdjtype_ydd.Checked = True
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "报溢待审核单据数" Then
            Dim frm As New frmkcby_Find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            frm.optdjtype_ydd.Checked = True
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "有零售欠款的会员个数" Then
            Dim frm As New frmhyxx_find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' Presets the unpaid-retail filter to "大于0", matching the 零售未付欠款>0 condition used for
            ' the count.
            frm.Disp_State_Flag = True
            frm.cmbstate_lsqkwf.Text = "大于0"
            frm.Find_hy("sql", "")
        ElseIf name_str = "当天生日的会员个数" Then
            Dim frm As New frmhyxx_find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If

            frm.Show()
            ' Start and end birthday are both set to today's month and day, so a single day is
            ' searched.
            frm.chkfindsr.Checked = True
            frm.NUDsr_month_start.Value = Now.Month
            frm.NUDsr_day_start.Value = Now.Day
            frm.NUDsr_month_end.Value = Now.Month
            frm.NUDsr_day_end.Value = Now.Day
            frm.Find_hy("sql", "")
        ElseIf name_str = "供应商超期未结清的进货单数" Then
            Dim frm As New Frmjh_Find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            ' Presets the search to overdue, unsettled purchases with voided vouchers unchecked
            ' and the store text copied across.
            frm.Optdispmode_dj.Checked = True
            frm.cmbqk.Text = "未结清且超出了欠款期限"
            frm.chkzt_ZFDJ.Checked = False
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "客户超期未结清的批发单数" Then
            Dim frm As New frmpf_find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            frm.DTPrq1.Value = OC_Min_Date
            frm.DTPrq2.Value = OC_Max_Date
            ' Same presets as the purchase branch, applied to the wholesale search form.
            frm.Optdispmode_dj.Checked = True
            frm.cmbqk.Text = "未结清且超出了欠款期限"
            frm.chkzt_ZFDJ.Checked = False
            frm.cmbStoreName.Text = cmbStoreName.Text
            frm.Find_sp("sql", "")
        ElseIf name_str = "累计欠款超出上限的客户数" Then
            Dim frm As New frmkh_Find
            If frm Is Nothing OrElse frm.IsDisposed Then
                Exit Sub
            End If
            frm.Show()
            ' This branch copies no store name into the customer search.
            frm.cmbqk.Text = "未结清且超出了欠款上限"
            frm.Find_kh("sql", "")
        End If
    End Sub

    ''' <summary>
    ''' A double-click reuses the detail handler, which reads DGV.CurrentRow itself.
    ''' </summary>
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Call btnlookmx_Click(Me, Nothing)
    End Sub

    Private Sub ChkAuto_Open_ywtx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAuto_Open_ywtx.CheckedChanged
        ' Stores the choice both in LOC_Int_Auto_Open_ywtx and as the saved setting
        ' "进入软件后自动打开业务提醒窗口", as 1 or 0.
        LOC_Int_Auto_Open_ywtx = IIf(ChkAuto_Open_ywtx.Checked, 1, 0)
        write_gsxx_simp_para("进入软件后自动打开业务提醒窗口", LOC_Int_Auto_Open_ywtx.ToString)
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' The icon is applied before the OC_Check_Ygqx("报表_经营报表") check. When that check returns
        ' False, Close is called from inside the constructor.
        Call SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If OC_Check_Ygqx("报表_经营报表", True, "") = False Then
            Me.Close() : Exit Sub
        End If
    End Sub
End Class
