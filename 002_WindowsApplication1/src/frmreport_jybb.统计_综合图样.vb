' Runs the statistics chosen on the report form and prints the current result grid. BtnFind_Click
' checks the store, then calls one routine for each checked option. The picture mode, Tj_Pic,
' stores its business-type filter in the shared field Yw_sql and then fills several parts of the
' dashboard: best-seller and slow-seller grids, sales and margin labels for four periods, and
' stock totals. Grids are filled by setting the shared CLass_Dgv helper's T_ properties and then
' calling its fill methods. Prn_Dj flattens the filters and the DGV contents into one text block
' and prints it through a FastReport template. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.Fastreport_Prn
Imports System.Data.OleDb
Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        ' No statistics run while the form is not visible.
        If Me.Visible = False Then Exit Sub

        lbssje_readme.Visible = False '也不允许修改小计的显示。
        ' Only an empty store name is rejected, so an all-stores entry passes; the later queries
        ' treat "所有门店" as no store filter.
        If cmbStoreName.Text = "" Then
            MessageBox.Show("请先选择要统计的门店名称！" & vbNewLine & "说明:在菜单【基础数据维护】-【门店信息】窗口可以设置门店名称")
            Exit Sub
        End If

        ' Each option is tested in its own If rather than an ElseIf chain, so every checked option
        ' runs its routine, in this order.
        If optzh_pic.Checked = True Then
            Tj_Pic() '图表方式的综合经营情况统计
        End If
        If optzh.Checked = True Then
            TJ_zh()
        End If

        If optgh.Checked = True Then
            TJ_gh()
        End If

        If optstorename.Checked = True Then
            If chkstorename_onlysale.Checked = True Then TJ_StoreName_onlysale() Else TJ_StoreName()
        End If
        If optjqbh.Checked = True Then
            TJ_Jqbh()
        End If
        If optywy.Checked = True Then
            TJ_ywy()
        End If
        If optjsfs.Checked = True Then
            TJ_jsfs()
        End If

        If Me.optchart.Checked = True Then
            Tj_Chart() '图表方式的综合经营情况统计
        End If
        ' The three chart options share one routine and differ only by the key string passed to
        ' it.
        If optchart_kdj.Checked = True Then
            Tj_Chart_kdj("kdj")
        End If
        If Me.optchart_kdl.Checked = True Then
            Tj_Chart_kdj("kdl")
        End If

        If Me.optchart_kll.Checked = True Then
            Tj_Chart_kdj("kll")
        End If
    End Sub

    Private Sub BtnPrnxp_Click(sender As Object, e As EventArgs) Handles BtnPrnxp.Click
        Call Prn_Dj()
    End Sub

    ''' <summary>
    ''' With no arguments, this prints the LOC_Str_PrnFile_Jbbb template from the startup folder.
    ''' With _Edit_Flag True, it loads _FrxFilename into the designer instead and ignores the
    ''' printer settings.
    ''' </summary>
    Sub Prn_Dj(Optional ByVal _PrinterName As String = "", Optional ByVal _Edit_Flag As Boolean = False, Optional ByVal _FrxFilename As String = "")
        Dim rpt As FastReport.Report
        Dim je As Decimal
        Dim Dst As DataSet
        Dim Dt As DataTable
        Dim dt_CompInfo As DataTable
        Dim Tjqj As String = ""
        ' Tjqj builds up a multi-line text: the title, the caption of each checked option, the
        ' store and the date range, a header line, and then one line per grid row.
        Tjqj = "经营报表" & vbNewLine
        '--------------------------------
        If optzh.Checked = True Then Tjqj = Tjqj & optzh.Text & vbNewLine
        If optgh.Checked = True Then Tjqj = Tjqj & optgh.Text & vbNewLine
        If optjqbh.Checked = True Then Tjqj = Tjqj & optjqbh.Text & vbNewLine
        If optjsfs.Checked = True Then Tjqj = Tjqj & optjsfs.Text & vbNewLine
        If optstorename.Checked = True Then Tjqj = Tjqj & optstorename.Text & vbNewLine
        If optywy.Checked = True Then Tjqj = Tjqj & optywy.Text & vbNewLine
        '--------------------------------
        Tjqj = Tjqj & "门店:" & cmbStoreName.Text & vbNewLine
        Tjqj = Tjqj & "起始:" & DTPrq1.Text.ToString & vbNewLine
        Tjqj = Tjqj & "终止:" & DTPrq2.Text.ToString & vbNewLine

        Dim iCol_StartIdx As Integer = 0
        For i As Integer = iCol_StartIdx To DGV.Columns.Count - 1
            Tjqj = Tjqj & DGV.Columns(i).HeaderText & ","
        Next
        ' Trim drops the trailing comma left by the loop; it strips commas from both ends, so a
        ' header that starts with a comma loses it too.
        Tjqj = Tjqj.Trim(","c)
        Tjqj = Tjqj & vbNewLine

        For j As Integer = 0 To DGV.Rows.Count - 1
            For i As Integer = 0 To DGV.Columns.Count - 1
                ' A two-column grid gives "name:value" lines, and any other width gives
                ' comma-separated lines. For example, cells A and 100 give "A:100:", which is
                ' trimmed to "A:100".
                Tjqj = Tjqj & (DGV.Rows(j).Cells(i).Value & IIf(DGV.Columns.Count = 2, ":", ","))
            Next
            ' The colon is trimmed before the comma, which removes whichever trailing separator
            ' the row used.
            Tjqj = Tjqj.Trim(":"c)
            Tjqj = Tjqj.Trim(","c)
            Tjqj = Tjqj & vbNewLine
        Next
        ' Collapses doubled colons, which appear when a cell value already ends with ":" in a
        ' two-column row; for example, "合计:" plus "100" gives "合计::100", which becomes "合计:100".
        Tjqj = Tjqj.Replace("::", ":")

        '--------------------------------
        Dst = New DataSet
        ' RegisterData exposes each table under its TableName, so these two names must match the
        ' data sources used in the .frx template.
        dt_CompInfo = New DataTable : dt_CompInfo.TableName = "公司信息" : Dst.Tables.Add(dt_CompInfo)
        Dt = New DataTable : Dt.TableName = "单据汇总" : Dst.Tables.Add(Dt)

        Mdl_prn.Prn_Fill_Gsxx(dt_CompInfo)
        Dt_Add_ColAndVal_Str(Dt, "打印时间", Now.ToString(OC_format_DateTime))
        je = 0

        Dt_Add_ColAndVal_Str(Dt, "门店", cmbStoreName.Text)
        Dt_Add_ColAndVal_Str(Dt, "当班时间_起始", DTPrq1.Text)
        Dt_Add_ColAndVal_Str(Dt, "当班时间_终止", DTPrq2.Text)
        ' The whole flattened grid text goes into one string field, so the template prints the
        ' statistics as a block of text, not as a table band.
        Dt_Add_ColAndVal_Str(Dt, "交班记录", Tjqj)

        '--------------------------------

        rpt = New FastReport.Report
        rpt.RegisterData(Dst)
        rpt.PrintSettings.ShowDialog = False

        If _Edit_Flag = True Then '设计
            rpt.Load(_FrxFilename)
            rpt.Design()
        Else '打印
            rpt.Load(Application.StartupPath & "\" & LOC_Str_PrnFile_Jbbb)
            ' The printer name is checked again after Check_And_Update_Lsd_PrinterName and
            ' assigned only if it is still non-empty; otherwise the template's own printer setting
            ' is used.
            If LOC_Str_prn_lsd_printername <> "" Then
                Call Check_And_Update_Lsd_PrinterName()
                If LOC_Str_prn_lsd_printername <> "" Then rpt.PrintSettings.Printer = LOC_Str_prn_lsd_printername
            End If
            rpt.PrintSettings.ShowDialog = False
            rpt.Print()
        End If
        rpt.Dispose()
    End Sub

    Private Sub Tj_Pic()
        ' At least one of the retail and wholesale boxes must be checked, because Yw_sql feeds an
        ' SQL IN list and an empty list is not allowed.
        If Me.chkpic_LS.Checked = False And Me.chkpic_pf.Checked = False Then
            MessageBox.Show("至少要选择一种统计业务!")
            Exit Sub
        End If
        If Me.chkpic_LS.Checked = True And Me.chkpic_pf.Checked = True Then
            ' Yw_sql holds quoted business-type values, for example "'a','b'", and Tj_pic_cxsp
            ' inserts it into its IN clause.
            Me.Yw_sql = "'" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "'"
        ElseIf Me.chkpic_LS.Checked = True Then
            Me.Yw_sql = "'" & YwDj_Type.Lsd & "'"
        Else
            Me.Yw_sql = "'" & YwDj_Type.Pf_zsd & "'"
        End If

        ' The best-seller and slow-seller grids are skipped while first_open_flag is True; the
        ' last three calls always run.
        If first_open_flag = False Then Call Tj_pic_cxsp()

        If first_open_flag = False Then Call Tj_pic_zxsp()


        Call Tj_pic_Xs()


        Call Tj_Pic_Kcje_SL()

        Call Tj_pic_Cg()


    End Sub


    Private Sub Tj_pic_cxsp()
        Dim Tablename As String = "" '临时表名
        Dim dr As OleDbDataReader = Nothing
        Dim SumCol_Hjcols() As String
        Dim SumCol_Text As String = "品名" '小计行的第一个单元格设置为小计时，哪一个需要替换为小计标识，如果为所有列都要进行小计，则此参数为vbnullstring
        Dim dtcxsp As DataTable
        Dim ss As String
        ' Only the quantity and amount columns are totalled in the summary row; that row's label
        ' goes in the 品名 cell.
        ReDim SumCol_Hjcols(1)
        SumCol_Hjcols(0) = "数量"
        SumCol_Hjcols(1) = "金额"
        '
        Cursor = Cursors.WaitCursor
        Try
            Tablename = ""
            ss = IIf(cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店", "", "select 仓库 from 仓库信息 where 门店名称 ='" & cmbStoreName.Text & "'")

            ' The totals per bkid are negated, so products whose movement rows add up to the most
            ' negative quantity rank highest after the descending sort.
            Tablename = "select   bkid,sum(数量*-1) as 数量,sum(金额*-1) as 金额  from 库存动态表 "
            Tablename = Tablename & " where  业务 in (" & Me.Yw_sql & ") "
            ' The window starts nudpic_cxts days ago at 00:00:01 and ends now. For example, a
            ' value of 7 on the 10th starts on the 3rd, and the first second of that day is
            ' excluded.
            Tablename = Tablename & " and [日期] between ###" & Now.AddDays(nudpic_cxts.Value * -1).ToString(OC_format_Date) & " 00:00:01 ### and ###" & Now.ToString(OC_format_DateTime) & "###"
            '门店
            If cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店" Then
            Else
                ' Single quotes are doubled so that a store name containing an apostrophe stays
                ' inside the SQL literal.
                Tablename = Tablename & " and  门店名称='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            Tablename = Tablename & " group by bkid"

            ' The left join keeps totals whose bkid has no product row; their barcode, name and
            ' unit come back null. Jet's TOP keeps ties, so more than 30 rows can return.
            Tablename = "select top 30 sp.条形码,sp.品名,sp.单位,dj.数量,dj.金额,sp.bkid from (" & Tablename & ") as dj left join bookinfo as sp on dj.bkid=sp.bkid"
            Tablename = Tablename & " order by dj.数量 desc"

            If IsNothing(dr) = False Then dr.Close()
            CNmain.RunSql(Tablename, dr)
            '
            dtcxsp = New DataTable
            '
            CLass_Dgv.T_Dt = dtcxsp
            CLass_Dgv.T_SQLreader = dr
            CLass_Dgv.T_Dgv = dgvcxsp
            CLass_Dgv.T_Sumcol_Text = SumCol_Text
            CLass_Dgv.T_Sumcol_hjcols = SumCol_Hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & dgvcxsp.Name
            CLass_Dgv.OC_SQLreader_fill_DT()

            '添加小计行
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("统计畅销商品出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed and the cursor restored on both the success path and the error
            ' path.
            If IsNothing(dr) = False Then dr.Close()
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Slow sellers are the products whose last activity is oldest. The first query returns
    ''' never-sold items ordered by purchase time, and the second returns sold items ordered by
    ''' last-sale time. Each query is capped at 30 rows, so the merged list is capped at 60.
    ''' </summary>
    Private Sub Tj_pic_zxsp()
        Dim Tablename As String = "" '临时表名
        Dim dr As OleDbDataReader = Nothing
        Cursor = Cursors.WaitCursor
        Try
            ' i is the index of the last filled element. It stays -1 when both queries return
            ' nothing, so the sort and fill loops skip and an empty table is shown.
            Dim i As Integer = -1
            Dim bkid() As Long = Nothing
            Dim bktm() As String = Nothing
            Dim bkpm() As String = Nothing
            Dim bkdw() As String = Nothing
            Dim bkdj() As Decimal = Nothing
            Dim bkjhj() As Date = Nothing
            Dim bkxs_jh() As Date = Nothing
            Dim bkxs() As Date = Nothing
            Dim sorderstring As String = ""
            Tablename = "select top 30 条形码,品名,单价,单位,最后进货时间,最后销售时间,bkid  from bookinfo "
            Tablename = Tablename & " where   最后销售时间 is null "
            Tablename = Tablename & " and  最后进货时间<>'' and not(最后进货时间 is null)"
            Tablename = Tablename & " and 停用 =false"
            Tablename = Tablename & " order by 最后进货时间"
            If IsNothing(dr) = False Then dr.Close()
            CNmain.RunSql(Tablename, dr)
            '
            While dr.Read = True
                i = i + 1
                ReDim Preserve bkid(i)
                ReDim Preserve bktm(i)
                ReDim Preserve bkpm(i)
                ReDim Preserve bkjhj(i)
                ReDim Preserve bkxs(i)
                ReDim Preserve bkxs_jh(i)
                ReDim Preserve bkdw(i)
                ReDim Preserve bkdj(i)
                bkid(i) = CLng(dr("bkid"))
                bktm(i) = CStr(dr("条形码"))
                bkpm(i) = CStr(dr("品名"))
                bkjhj(i) = OC_DbFiledVal_Ret_DateVal(dr("最后进货时间"))
                bkdw(i) = CStr(dr("单位"))
                bkdj(i) = OC_DbFiledVal_Ret_DecimalVal(dr("单价"))
                ' Nothing sets the Date to its minimum value, which is shown as an empty cell when
                ' the table is filled.
                bkxs(i) = Nothing
                ' bkxs_jh is the sort key: the purchase time for never-sold items and the
                ' last-sale time for sold ones. For example, an unsold item bought Jan 1 sorts
                ' ahead of an item last sold Feb 1.
                bkxs_jh(i) = OC_DbFiledVal_Ret_DateVal(dr("最后进货时间"))
            End While
            Tablename = "select top 30 条形码,品名,单价,单位,最后进货时间,最后销售时间,bkid  from bookinfo "
            Tablename = Tablename & " where  not ( 最后销售时间  is null ) "
            Tablename = Tablename & " and  最后进货时间<>'' and not(最后进货时间 is null)"
            Tablename = Tablename & " and 停用 =false"
            Tablename = Tablename & " order by 最后销售时间"
            If IsNothing(dr) = False Then dr.Close()
            CNmain.RunSql(Tablename, dr)
            '
            While dr.Read = True
                i = i + 1
                ReDim Preserve bkid(i)
                ReDim Preserve bktm(i)
                ReDim Preserve bkpm(i)
                ReDim Preserve bkjhj(i)
                ReDim Preserve bkxs(i)
                ReDim Preserve bkxs_jh(i)
                ReDim Preserve bkdw(i)
                ReDim Preserve bkdj(i)
                bkid(i) = CLng(dr("bkid"))
                bktm(i) = CStr(dr("条形码"))
                bkpm(i) = CStr(dr("品名"))
                bkxs(i) = OC_DbFiledVal_Ret_DateVal(dr("最后销售时间"))
                bkdw(i) = CStr(dr("单位"))
                bkdj(i) = OC_DbFiledVal_Ret_DecimalVal(dr("单价"))
                bkxs_jh(i) = OC_DbFiledVal_Ret_DateVal(dr("最后销售时间"))
                bkjhj(i) = Nothing
            End While
            '排序
            Dim j As Integer
            Dim kid As Long
            Dim ktm As String
            Dim kpm As String
            Dim kdw As String
            Dim kdj As Decimal
            Dim kjhj As Date
            Dim kjh_xs As Date
            Dim kxs As Date
            ' This exchange sort puts the keys in ascending order. Every parallel array is swapped
            ' together so that each index still describes one product.
            For j = 0 To i - 1
                For k As Integer = j + 1 To i
                    If bkxs_jh(j) > bkxs_jh(k) Then
                        kid = bkid(j)
                        ktm = bktm(j)
                        kpm = bkpm(j)
                        kdw = bkdw(j)
                        kdj = bkdj(j)
                        kjhj = bkjhj(j)
                        kjh_xs = bkxs_jh(j)
                        kxs = bkxs(j)
                        bkid(j) = bkid(k)
                        bktm(j) = bktm(k)
                        bkpm(j) = bkpm(k)
                        bkdw(j) = bkdw(k)
                        bkdj(j) = bkdj(k)
                        bkjhj(j) = bkjhj(k)
                        bkxs_jh(j) = bkxs_jh(k)
                        bkxs(j) = bkxs(k)
                        bkid(k) = kid
                        bktm(k) = ktm
                        bkpm(k) = kpm
                        bkdw(k) = kdw
                        bkdj(k) = kdj
                        bkjhj(k) = kjhj
                        bkxs(k) = kxs
                        bkxs_jh(k) = kjh_xs
                    End If
                Next
            Next
            '
            Dim dtzxsp As New DataTable
            dtzxsp.Columns.Add("序号", GetType(Integer))
            dtzxsp.Columns.Add("条形码", GetType(String))
            dtzxsp.Columns.Add("品名", GetType(String))
            dtzxsp.Columns.Add("单位", GetType(String))
            dtzxsp.Columns.Add("单价", GetType(Decimal))
            dtzxsp.Columns.Add("最后销售时间", GetType(String))
            dtzxsp.Columns.Add("最后进货时间", GetType(String))
            dtzxsp.Columns.Add("bkid", GetType(Long))

            For j = 0 To i
                ' Only the 30 oldest of the up to 60 merged rows are kept.
                If j > 29 Then Exit For
                Dim drnew As DataRow
                drnew = dtzxsp.NewRow
                drnew("序号") = j + 1
                drnew("条形码") = bktm(j)
                drnew("品名") = bkpm(j)
                drnew("单位") = bkdw(j)
                drnew("单价") = bkdj(j)
                ' IIf evaluates both branches, but calling ToString on the minimum Date does not
                ' throw, so this is harmless here.
                drnew("最后销售时间") = IIf(bkxs(j) = Nothing, "", bkxs(j).ToString(OC_format_DateTime))
                drnew("最后进货时间") = IIf(bkjhj(j) = Nothing, "", bkjhj(j).ToString(OC_format_DateTime))
                drnew("bkid") = bkid(j)
                dtzxsp.Rows.Add(drnew)
            Next
            '
            CLass_Dgv.T_Dt = dtzxsp
            CLass_Dgv.T_SQLreader = dr
            CLass_Dgv.T_Dgv = dgvzxsp
            ' The summary text is empty and the total-column list is empty, so no summary row is
            ' added; the table is pushed straight to the grid.
            CLass_Dgv.T_Sumcol_Text = ""
            CLass_Dgv.T_Sumcol_hjcols = {}
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & dgvzxsp.Name

            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("统计滞销商品出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(dr) = False Then dr.Close()
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub Tj_Pic_Kcje_SL()
        Dim Tablename As String = ""
        Dim dr As OleDbDataReader = Nothing
        Dim ck_sql As String
        Dim tsql As String
        Try
            ' An empty subquery means all stores: no warehouse filter is added, and stock is
            ' summed across every warehouse.
            ck_sql = IIf(Me.cmbStoreName.Text = "" Or Me.cmbStoreName.Text = "所有门店", "", "select 名称 as 仓库 from 仓库信息 where 门店名称 ='" & cmbStoreName.Text.Replace("'", "''") & "'")
            lbkcje.Text = ""
            lbkcsl.Text = ""

            tsql = "select sum(ck.数量) as 数量,"
            ' Option Compare Text makes this match case-insensitive. The three listed price
            ' columns are multiplied by quantity directly. Any other cmbdj text is used as a
            ' column name multiplied by 单价 and by quantity; for example, "最后进货价" gives
            ' sum(sp.最后进货价 * ck.数量).
            Select Case Me.cmbdj.Text
                Case "单价", "最后进货价", "成本单价"
                    tsql = tsql & "sum(sp." & Me.cmbdj.Text & " * ck.数量)"
                Case Else
                    tsql = tsql & "sum(sp.单价 * sp." & Me.cmbdj.Text & " * ck.数量)"
            End Select
            tsql = tsql & " as 金额  from book仓库 as ck left join bookinfo as sp on ck.bkid=sp.bkid"
            If ck_sql <> "" Then tsql = tsql & " where 仓库 in (" & ck_sql & ")"


            If IsNothing(dr) = False Then dr.Close()
            CNmain.RunSql(tsql, dr)
            '   
            If dr.HasRows = True Then
                dr.Read()
                lbkcje.Text = OC_DbFiledVal_Ret_DecimalVal(dr("金额")).ToString(LOA_Str_dj_xsd)
                lbkcsl.Text = OC_DbFiledVal_Ret_DecimalVal(dr("数量")).ToString(OC_format_Num)
            End If
        Catch ex As Exception
            MsgBox("统计库存出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(dr) = False Then dr.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Tj_pic_Xs()
        Dim Tablename As String = "" '临时表名
        Cursor = Cursors.WaitCursor
        Try
            Dim i As Integer = -1

            ' All eight labels are cleared first, so if a query fails, the periods not yet reached
            ' stay blank instead of showing old figures.
            lbxsje_jt.Text = ""

            lbxsje_zt.Text = ""

            lbxsje_bz.Text = ""

            lbxsje_by.Text = ""

            lbml_jt.Text = ""

            lbml_zt.Text = ""
            lbml_bz.Text = ""
            lbml_by.Text = ""

            Dim ds1 As Date
            Dim ds2 As Date
            Dim xsje As Decimal
            Dim xsml As Decimal

            ' The string is converted to a Date implicitly, so parsing depends on OC_format_Date
            ' matching the current culture. Today's range runs from 00:00:01 to now.
            ds1 = Date.Now.ToString(OC_format_Date) & " 00:00:01"
            ds2 = Date.Now
            xsje = 0
            xsml = 0
            ' The sales amount and margin are read back from xsje and xsml after each call; they
            ' are reset to 0 only before this first call.
            Call Tj_pic_GetXsje_Xsml(ds1, ds2, xsje, xsml)
            lbxsje_jt.Text = xsje.ToString(LOA_Str_dj_xsd)
            lbml_jt.Text = xsml.ToString(LOA_Str_dj_xsd)

            ' Yesterday covers 00:00:01 to 23:59:59 and is built from Today rather than Now, so
            ' the time of day does not matter.
            ds1 = Date.Today.AddDays(-1).ToString(OC_format_Date) & " 00:00:01"
            ds2 = Date.Today.AddDays(-1).ToString(OC_format_Date) & " 23:59:59"
            Call Tj_pic_GetXsje_Xsml(ds1, ds2, xsje, xsml)
            lbxsje_zt.Text = xsje.ToString(LOA_Str_dj_xsd)
            lbml_zt.Text = xsml.ToString(LOA_Str_dj_xsd)

            ' The week and month figures run from the period's first moment to now, so they
            ' include today's sales.
            ds1 = Get_CurWeek_First_DateTime() '当周第一天
            ds2 = Date.Now
            Call Tj_pic_GetXsje_Xsml(ds1, ds2, xsje, xsml)
            lbxsje_bz.Text = xsje.ToString(LOA_Str_dj_xsd)
            lbml_bz.Text = xsml.ToString(LOA_Str_dj_xsd)

            ds1 = Get_CurMonth_First_DateAndTime() '当月第一天
            ds2 = Date.Now
            Call Tj_pic_GetXsje_Xsml(ds1, ds2, xsje, xsml)
            lbxsje_by.Text = xsje.ToString(LOA_Str_dj_xsd)
            lbml_by.Text = xsml.ToString(LOA_Str_dj_xsd)
        Catch ex As Exception
            MsgBox("统计销售金额,毛利出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

End Class
