' Builds a sales-ranking report from the stock movement table 库存动态表, grouped by category,
' publisher, 其它属性1, product or customer, or by whole level-1 or level-2 category trees. Every
' search starts in BtnFind_Click_1, which sends level modes to Find_sp_level and the other modes
' to Find_sp2. Each builds its SQL from the date range, business-type checkboxes, warehouse and
' store filters, loads the rows into a DataTable, adds profit, margin and stock columns, and hands
' the table to the shared CLass_Dgv, which appends a totals row and binds the grid. Check_Qx runs
' after each bind, and lookmx opens a detail form from the selected row while skipping the last
' grid row. With Option Compare Text, string comparisons such as those against "所有仓库" ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工

Public Class frmreport_xsph
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' The form closes at once when OC_Check_Ygqx returns False for this report; otherwise the
        ' button that creates a purchase document stays hidden until a product-mode search shows
        ' it.
        MyProg.SetIcon(Me)
        If OC_Check_Ygqx("报表_商品销售汇总表\明细表", True, "") = False Then
            Me.Close()
        Else
            btncreat_cgth.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' One grid helper is kept for the life of the form, so each search refills it and header
    ''' clicks sort through the same instance.
    ''' </summary>
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Holds the table from the most recent search; both search methods replace it with a new
    ''' DataTable rather than clearing it.
    ''' </summary>
    Private Dt As New DataTable
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default date range comes from the shared report start and end dates; no search runs
        ' until an option, the category box or the find button triggers one.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_Ck(cmbck, "", True, True, True)
        Fill_StoreName(cmbStoreName, True, True, True)
        Fill_Splb(CmbLb)
        ' "所有类别" is added after the category list is filled and then selected, and Find_sp2 treats
        ' that value, like a blank one, as no category filter.
        CmbLb.Items.Add("所有类别")
        CmbLb.Text = "所有类别"
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print form gets the grid, a key made of the form and grid names, the title and a
        ' two-line header with the start and end dates.
        Dim Frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "销售排行", "起始时间:" & DTPrq1.Text & vbNewLine & "终止时间:" & DTPrq2.Text)
        If Frm Is Nothing OrElse Frm.IsDisposed = True Then
            Exit Sub
        End If
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        ' No search runs unless this check on "kh" returns True.
        If Not OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then
            Exit Sub
        End If
        ' Level-1 and level-2 category modes use one query per category tree; every other mode
        ' uses a single grouped query.
        If optlevel1lb.Checked Then
            Find_sp_level(1)
        ElseIf optlevel2lb.Checked Then
            Find_sp_level(2)
        Else
            Find_sp2()
        End If
    End Sub

    ''' <summary>
    ''' Adds four stock columns to each row of dt, covering quantity, cost amount, retail amount and
    ''' their ratio for the row's group, and fills them with one stock query per row. Customer mode
    ''' returns before any column is added, because a customer has no stock. If no grouping option
    ''' is checked, bj stays empty, no where clause is added, and each row gets the totals over all
    ''' of bookinfo.
    ''' </summary>
    Public Sub disp_kc_and_je(ByRef dt As DataTable)
        Dim lb As String
        Dim cbs As String
        Dim qt1 As String
        Dim sp As Long
        Dim bj As String = ""
        If optlb.Checked Then
            bj = "类别"
        End If
        If optcbs.Checked Then
            bj = "出版社"
        End If
        If optqtsx1.Checked Then
            bj = "其它属性1"
        End If
        If optsp.Checked Then
            bj = "bkid"
        End If
        If optkh.Checked Then
            Exit Sub
        End If
        Dim DBk_rd As OleDb.OleDbDataReader = Nothing
        dt.Columns.Add("仓库库存数量", GetType(System.Decimal))
        dt.Columns.Add("仓库库存成本金额", GetType(System.Decimal))
        dt.Columns.Add("仓库库存零售金额", GetType(System.Decimal))
        dt.Columns.Add("仓库库存成本/零售", GetType(System.Decimal))
        Dim SQLstr_pb As String = ""
        Dim SQLstr_ck As String = ""
        ' For one warehouse, stock quantities come from book仓库 rows for that warehouse; for
        ' "所有仓库", each product's own 数量 in bookinfo is used.
        If cmbck.Text <> "所有仓库" Then
            SQLstr_ck = "select bkid,数量 from book仓库 where 仓库='" & Replace(Me.cmbck.Text, "'", "''") & "'"
        Else
            SQLstr_ck = "select bkid,数量 from bookinfo "
        End If
        Try
        For Each dr As DataRow In dt.Rows
            ' The left join from bookinfo keeps products that have no stock row, so their 数量 is
            ' null. That leaves a group with no stock rows at null sums, which
            ' OC_DbFiledVal_Ret_DecimalVal then converts.
            SQLstr_pb = "select sum(ck.数量) as 仓库库存数量,sum(ck.数量*sp.成本单价) as 仓库库存成本金额,sum(ck.数量*sp.单价*sp.零售折扣) as 仓库库存零售金额  from bookinfo as sp left join (" & SQLstr_ck & ") as ck  on sp.bkid=ck.bkid "
            Select Case bj
                Case "类别"
                    lb = dr("类别").ToString
                    SQLstr_pb = SQLstr_pb & " where sp.类别 = '" & Replace(lb, "'", "''") & "'"
                Case "出版社"
                    cbs = dr("出版社").ToString
                    SQLstr_pb = SQLstr_pb & " where sp.出版社 = '" & Replace(cbs, "'", "''") & "'"
                Case "其它属性1"
                    qt1 = dr("其它属性1").ToString
                    SQLstr_pb = SQLstr_pb & " where sp.其它属性1 = '" & Replace(qt1, "'", "''") & "'"
                Case "bkid"
                    ' A product row filters on its numeric bkid, which is put into the SQL without
                    ' quotes.
                    sp = OC_DbFiledVal_Ret_LongVal(dr("bkid").ToString)
                    SQLstr_pb = SQLstr_pb & " where sp.bkid = " & sp

            End Select

            ' Only one reader may be open on the connection at a time, so the previous row's
            ' reader is closed before the next query.
            If IsNothing(DBk_rd) = False Then DBk_rd.Close()
            CNmain.RunSql(SQLstr_pb, DBk_rd)
            ' The aggregate query always returns exactly one row, so a single Read is enough even
            ' when the where clause matches nothing.
            DBk_rd.Read()
            dr("仓库库存数量") = OC_DbFiledVal_Ret_DecimalVal(DBk_rd("仓库库存数量"))
            dr("仓库库存成本金额") = OC_DbFiledVal_Ret_DecimalVal(DBk_rd("仓库库存成本金额"))
            dr("仓库库存零售金额") = OC_DbFiledVal_Ret_DecimalVal(DBk_rd("仓库库存零售金额"))
            dr("仓库库存成本/零售") = Cmp_Mll(dr("仓库库存零售金额"), dr("仓库库存成本金额"))
        Next
        Finally
            If IsNothing(DBk_rd) = False Then DBk_rd.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the grouped ranking for every option except the category levels. It returns the top
    ''' Nudnum rows by sales quantity, adds a sequence number, gross profit and margin, and in
    ''' product mode also adds purchase totals and, if chosen, stock per warehouse. It then adds the
    ''' stock columns and binds the grid with a totals row.
    ''' </summary>
    Public Sub Find_sp2()
        Dim TmpClass_SP As New Class_SP

        ' These controls are hidden on every search and shown again only in product mode.
        btncreat_cgth.Visible = False
        chkdisp_kcsl.Visible = False
        ' At least one of the retail and wholesale checkboxes must be checked, or the
        ' business-type filter would be empty.
        If chkls.Checked = False And chkpf.Checked = False Then
            MessageBox.Show("至少需要选择一种业务!")
            Exit Sub
        End If
        Dim str$ = ""
        If optlb.Checked Then
            str = "类别"

        End If
        If optcbs.Checked Then
            str = "出版社"
        End If
        If optqtsx1.Checked Then
            str = "其它属性1"
        End If
        If optsp.Checked Then
            str = "bkid"
            btncreat_cgth.Visible = True

            chkdisp_kcsl.Visible = True
        End If
        If optkh.Checked Then
            str = "单位名称"

        End If

        DGV.DataSource = Nothing
        '查询总计
        Dim Sumcol_Text = str
        ' In product mode the totals row puts its label under 品名, because the bkid column holds
        ' numbers.
        If str = "bkid" Then
            Sumcol_Text = "品名"
        End If
        Dim Sumcol_hjcols As String() = Nothing
        If str = "bkid" Then

            ' Purchase columns are summed only in product mode, the only mode whose query returns
            ' them.
            Sumcol_hjcols = New String() {"销售数量", "销售码洋", "销售金额", "销售成本", "销售毛利", "采购数量", "采购码洋", "采购实洋"}
        Else
            Sumcol_hjcols = New String() {"销售数量", "销售码洋", "销售金额", "销售成本", "销售毛利"}
        End If


        Dim Dtr As OleDb.OleDbDataReader = Nothing
        Dim str_StoreName As String = ""
        Dim SQlstr As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")


            Dim str_cgsl As String = ""
            Select Case str
                Case "bkid", "单位名称"
                    ' bkid and 单位名称 are columns of the movement table, so they are grouped from
                    ' dtb; the other modes group on bookinfo columns through sp. Each sum is
                    ' multiplied by -1, so a movement with 数量 -3 and 金额 -30 adds 3 to 销售数量 and 30
                    ' to 销售金额.
                    SQlstr = "select top " & Me.Nudnum.Value.ToString & " dtb." & str & ",sum(dtb.数量*-1) as 销售数量,sum(dtb.数量*dtb.单价*-1) as 销售码洋,sum(dtb.金额*-1) as 销售金额,sum(成本金额*-1) as 销售成本 "
                    SQlstr &= " from  库存动态表 as dtb left join bookinfo as sp on dtb.bkid=sp.bkid "
                Case Else
                    SQlstr = "select top " & Me.Nudnum.Value.ToString & " sp." & str & ",sum(dtb.数量*-1) as 销售数量,sum(dtb.数量*dtb.单价*-1) as 销售码洋,sum(dtb.金额*-1) as 销售金额,sum(成本金额*-1) as 销售成本 "
                    SQlstr &= " from  库存动态表 as dtb left join bookinfo as sp on dtb.bkid=sp.bkid "
            End Select


            SQlstr &= " where dtb.[日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' Both boxes checked gives one IN list of all three business types; a single box adds
            ' only its own types.
            If chkls.Checked And chkpf.Checked Then
                SQlstr &= " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "','" & YwDj_Type.Lsd & "')"
            Else
                If chkls.Checked Then
                    SQlstr &= " and dtb.业务  in ('" & YwDj_Type.Lsd & "')"
                End If
                If chkpf.Checked Then
                    SQlstr &= " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                End If
            End If
            If Me.cmbck.Text <> "所有仓库" Then
                SQlstr &= " and dtb.仓库='" & Replace(Me.cmbck.Text, "'", "''") & "'"
            End If
            If Not (Me.cmbStoreName.Text = "" Or Me.cmbStoreName.Text = "所有门店") Then
                SQlstr &= " and  dtb.门店名称 ='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
            End If
            ' pansp is visible only in product mode, so the category filter applies only there.
            ' OC_Get_lb_Son supplies the IN list for the chosen category.
            If pansp.Visible = True AndAlso CmbLb.Text <> "" AndAlso CmbLb.Text <> "所有类别" Then
                SQlstr &= " and sp.类别 in (" & OC_Get_lb_Son(Me.CmbLb.Text, "商品") & ")"
            End If

            Select Case str
                Case "bkid", "单位名称"
                    ' order by 2 sorts on the second select column, 销售数量, so top N keeps the N
                    ' best-selling groups.
                    SQlstr &= " group by  dtb." & str & " order by 2 desc"


                Case Else
                    SQlstr &= " group by  " & str & " order by 2 desc"

            End Select

            '============================================================
            Select Case str
                Case "bkid"
                    ' The grouped query becomes mx and is joined back to bookinfo for barcode,
                    ' name, category, unit and price. The grouping itself stays on bkid only.
                    SQlstr = "select sp.bkid,sp.条形码,sp.品名,sp.类别,sp.单位,sp.单价,mx.销售数量,mx.销售码洋,mx.销售金额,mx.销售成本  from (" & SQlstr & ") as mx left join bookinfo as sp on mx.bkid=sp.bkid"
                    ' Purchase totals use business type Jh_zsd over the same dates, warehouse and
                    ' store, but without the category filter. They are counted positive, with no
                    ' -1 factor.
                    str_cgsl = "select 库存动态表.bkid,sum(库存动态表.数量) as 采购数量,sum(库存动态表.单价*库存动态表.数量) as 采购码洋,sum(库存动态表.金额) as 采购实洋  "
                    str_cgsl &= " from  库存动态表   "
                    str_cgsl &= " where 库存动态表.[日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    str_cgsl &= " and 库存动态表.业务  in ('" & YwDj_Type.Jh_zsd & "')"
                    If Me.cmbck.Text <> "所有仓库" Then
                        str_cgsl &= " and 仓库='" & Replace(Me.cmbck.Text, "'", "''") & "'"
                    End If
                    If Not (Me.cmbStoreName.Text = "" Or Me.cmbStoreName.Text = "所有门店") Then
                        str_cgsl &= " and  门店名称 ='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"

                    End If
                    str_cgsl &= " group by 库存动态表.bkid"

                    ' The outer left join keeps products that had no purchases, whose purchase
                    ' columns are null, and it re-sorts by 销售数量 because the order of the inner
                    ' query is not carried through the joins.
                    SQlstr = "select mx.bkid,mx.条形码,mx.品名,mx.类别,mx.单位,mx.单价,mx.销售数量,mx.销售码洋,mx.销售金额,mx.销售成本,cg.采购数量,cg.采购码洋,cg.采购实洋  from (" & SQlstr & ") as mx left join (" & str_cgsl & ") as cg on mx.bkid=cg.bkid order by mx.销售数量 desc"
                Case "单位名称"

                Case Else

            End Select
            '=========================
            If IsNothing(Dtr) = False Then Dtr.Close()

            CNmain.RunSql(SQlstr, Dtr)
            Dt = New DataTable
            Dt.Load(Dtr)
            ' SetOrdinal(0) moves the new sequence column to the front of the loaded columns.
            Dt.Columns.Add("序号", GetType(System.Int32)).SetOrdinal(0)
            Dt.Columns.Add("销售毛利", GetType(System.Decimal))
            Dt.Columns.Add("毛利率", GetType(System.Decimal))

            '增加序号
            Dim XH As Integer = 0
            For Each dr As DataRow In Dt.Rows
                XH += 1
                dr("序号") = XH
                ' Gross profit is amount minus cost, for example 1000 - 750 = 250, and Cmp_Mll is
                ' then given the amount and the profit for 毛利率.
                dr("销售毛利") = dr("销售金额") - dr("销售成本")
                dr("毛利率") = Cmp_Mll(dr("销售金额"), dr("销售毛利"))
            Next
            For I = 0 To cmbck.Items.Count - 1
                ' One decimal column is added for each entry in the warehouse combo, named after
                ' its text. Check_Qx hides these columns again unless per-warehouse stock is
                ' shown.
                Dt.Columns.Add(cmbck.Items(I).ToString, GetType(System.Decimal))

            Next
            ' Stock per warehouse is read only in product mode with the checkbox ticked, using one
            ' Get_SP_KCSL call per product and warehouse.
            If chkdisp_kcsl.Checked = True And chkdisp_kcsl.Visible = True Then
                For I = 0 To Dt.Rows.Count - 1
                    If Dt.Rows(I)("bkid").ToString <> "" Then

                        For j = 0 To Me.cmbck.Items.Count - 1
                            Dt.Rows(I)(Me.cmbck.Items(j).ToString) = TmpClass_SP.Get_SP_KCSL(Dt.Rows(I)("bkid").ToString, cmbck.Items(j).ToString)
                        Next j
                    End If
                Next
            End If
            If str = "单位名称" Then
                For Each dr As DataRow In Dt.Rows
                    ' Grouping by customer yields at most one blank-name group, so the first blank
                    ' name found is labelled "零售" and the loop stops.
                    If dr("单位名称") = "" Then
                        dr("单位名称") = "零售"
                        Exit For
                    End If
                Next
            End If
            disp_kc_and_je(Dt)
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            ' The layout key depends on the checked option, so each grouping mode keeps its own
            ' grid column settings.
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The last grid row is the appended totals row. Its margin is recomputed from its
            ' summed 销售金额 and 销售毛利 instead of being left as a sum of row margins.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售金额").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)

            If str = "其它属性1" Then
                ' Only the header text changes; the column is still named 其它属性1 for later lookups
                ' such as lookmx.
                DGV.Columns("其它属性1").HeaderText = "微商城分类"
            End If
            Check_Qx()


        Catch ex As Exception
            ' The progress prompt is closed before the message box so that it does not stay above
            ' the error; Finally closes it again.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(Dtr) = False Then Dtr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Splits the 商品 categories into groups at levelnum, each group listing its own name and every
    ''' deeper category read after it, until the next category at levelnum. Rows are read in 顺序
    ''' order, and shallower rows are skipped without closing the current group. For example, with
    ''' level 1 and the rows A(1), A1(2), A2(2), B(1), lbname becomes {A, B} and lbnameANDson
    ''' becomes {"'A','A1','A2'", "'B'"}.
    ''' </summary>
    Private Sub Read_LB_Info_levle(ByVal levelnum As Integer, ByRef lbname() As String, ByRef lbnameANDson() As String)
        ' Both arrays start as Nothing, and they stay Nothing when no category reaches levelnum.
        ' Find_sp_level checks for that.
        lbname = Nothing
        lbnameANDson = Nothing


        Dim I_lb As Integer = -1
        Dim DBk_rd As OleDb.OleDbDataReader = Nothing
        Dim Item_tYPE = "商品"
        Try
            CNmain.RunSql("select [类别],类别层次  from [类别] where [项目]='" & Item_tYPE & "'   order by [顺序]", DBk_rd)
            If DBk_rd.HasRows = False Then
                Exit Sub
            End If
            Do While DBk_rd.Read
                If DBk_rd("类别层次") < levelnum Then

                ElseIf DBk_rd("类别层次") = levelnum Then
                    I_lb += 1
                    ' ReDim Preserve grows both arrays together, so index I_lb always refers to
                    ' the same group in each.
                    ReDim Preserve lbname(I_lb), lbnameANDson(I_lb)
                    lbname(I_lb) = DBk_rd("类别")
                    ' Names are quoted with single quotes doubled, ready for an SQL IN list.
                    lbnameANDson(I_lb) = "'" & Replace(DBk_rd("类别").ToString, "'", "''") & "'"

                ElseIf DBk_rd("类别层次") > levelnum Then
                    lbnameANDson(I_lb) &= ",'" & Replace(DBk_rd("类别").ToString, "'", "''") & "'"

                End If

            Loop
        Catch ex As Exception
            MsgBox("读取" & Item_tYPE & "出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)

        Finally
            If IsNothing(DBk_rd) = False Then DBk_rd.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Ranks whole category trees at level LevelNum. It runs one sales query and one stock query
    ''' per category tree, builds each row by hand, sorts by quantity and then amount, renumbers,
    ''' and binds with a totals row. There is no top-N limit here; the event handlers hide the
    ''' record-count panel in level modes.
    ''' </summary>
    Public Sub Find_sp_level(ByVal LevelNum As Integer)
        Dim TmpClass_SP As New Class_SP
        btncreat_cgth.Visible = False
        chkdisp_kcsl.Visible = False
        If chkls.Checked = False And chkpf.Checked = False Then
            MessageBox.Show("至少需要选择一种业务!")
            Exit Sub
        End If
        Dim str$ = "类别"

        DGV.DataSource = Nothing
        '查询总计
        Dim Sumcol_Text = str

        ' Stock columns are included in the totals here because this table is built with them,
        ' unlike the table in Find_sp2.
        Dim Sumcol_hjcols As String() = New String() {"销售数量", "销售码洋", "销售金额", "销售成本", "销售毛利", "仓库库存数量", "仓库库存成本金额", "仓库库存零售金额"}

        Dim TmplbNAME() As String = Nothing
        Dim TmplbNameAndSons() As String = Nothing
        Read_LB_Info_levle(LevelNum, TmplbNAME, TmplbNameAndSons)
        If IsNothing(TmplbNAME) Then
            MessageBox.Show("没有匹配的商品类别可以统计!")
            Exit Sub
        End If
        Dim Dtr As OleDb.OleDbDataReader = Nothing
        Dim str_StoreName As String = ""
        Dim SQlstr As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")


            Dim str_cgsl As String = ""
            Dt = New DataTable
            Dt.Columns.Add("序号", GetType(System.Int32))
            Dt.Columns.Add("类别", GetType(System.String))
            Dt.Columns.Add("销售数量", GetType(System.Decimal))
            Dt.Columns.Add("销售码洋", GetType(System.Decimal))
            Dt.Columns.Add("销售金额", GetType(System.Decimal))
            Dt.Columns.Add("销售成本", GetType(System.Decimal))
            Dt.Columns.Add("销售毛利", GetType(System.Decimal))
            Dt.Columns.Add("毛利率", GetType(System.Decimal))
            Dt.Columns.Add("仓库库存数量", GetType(System.Decimal))
            Dt.Columns.Add("仓库库存成本金额", GetType(System.Decimal))
            Dt.Columns.Add("仓库库存零售金额", GetType(System.Decimal))
            Dt.Columns.Add("仓库库存成本/零售", GetType(System.Decimal))
            For I = 0 To TmplbNAME.GetUpperBound(0)

                SQlstr = ""


                ' There is no group by: each query returns one aggregate row for the whole
                ' category tree, with sales negated as in Find_sp2.
                SQlstr = "select  sum(dtb.数量*-1) as 销售数量,sum(dtb.数量*dtb.单价*-1) as 销售码洋,sum(dtb.金额*-1) as 销售金额,sum(成本金额*-1) as 销售成本 "

                SQlstr &= " from  库存动态表 as dtb left join bookinfo as sp on dtb.bkid=sp.bkid "
                SQlstr &= " where dtb.[日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                If chkls.Checked And chkpf.Checked Then
                    SQlstr &= " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "','" & YwDj_Type.Lsd & "')"
                Else
                    If chkls.Checked Then
                        SQlstr &= " and dtb.业务  in ('" & YwDj_Type.Lsd & "')"
                    End If
                    If chkpf.Checked Then
                        SQlstr &= " and dtb.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                    End If
                End If

                If Me.cmbck.Text <> "所有仓库" Then
                    SQlstr &= " and dtb.仓库='" & Replace(Me.cmbck.Text, "'", "''") & "'"
                End If
                If Not (Me.cmbStoreName.Text = "" Or Me.cmbStoreName.Text = "所有门店") Then
                    SQlstr &= " and  dtb.门店名称 ='" & Replace(Me.cmbStoreName.Text, "'", "''") & "'"
                End If

                ' The IN list holds the category and all its descendants, so sales in
                ' subcategories count toward their level-N ancestor.
                SQlstr &= " and sp.类别 in (" & TmplbNameAndSons(I) & ")"
                If IsNothing(Dtr) = False Then Dtr.Close()
                CNmain.RunSql(SQlstr, Dtr)

                Dtr.Read()
                Dim dr As DataRow = Dt.NewRow
                dr("序号") = I + 1
                dr("类别") = TmplbNAME(I)
                dr("销售数量") = OC_DbFiledVal_Ret_DecimalVal(Dtr("销售数量"))
                dr("销售码洋") = OC_DbFiledVal_Ret_DecimalVal(Dtr("销售码洋"))
                dr("销售金额") = OC_DbFiledVal_Ret_DecimalVal(Dtr("销售金额"))
                dr("销售成本") = OC_DbFiledVal_Ret_DecimalVal(Dtr("销售成本"))
                dr("销售毛利") = dr("销售金额") - dr("销售成本")
                dr("毛利率") = Cmp_Mll(dr("销售金额"), dr("销售毛利"))

                Dim SQLstr_pb As String = ""
                Dim SQLstr_ck As String = ""
                If cmbck.Text <> "所有仓库" Then
                    SQLstr_ck = "select bkid,数量 from book仓库 where 仓库='" & Replace(Me.cmbck.Text, "'", "''") & "'"
                Else
                    SQLstr_ck = "select bkid,数量 from bookinfo "
                End If
                ' This is the same stock aggregate as in disp_kc_and_je, filtered on the whole
                ' category tree instead of a single value.
                SQLstr_pb = "select sum(ck.数量) as 仓库库存数量,sum(ck.数量*sp.成本单价) as 仓库库存成本金额,sum(ck.数量*sp.单价*sp.零售折扣) as 仓库库存零售金额  from bookinfo as sp left join (" & SQLstr_ck & ") as ck  on sp.bkid=ck.bkid "

                SQLstr_pb = SQLstr_pb & " where sp.类别 in (" & TmplbNameAndSons(I) & ")"
                If IsNothing(Dtr) = False Then Dtr.Close()
                CNmain.RunSql(SQLstr_pb, Dtr)
                Dtr.Read()
                dr("仓库库存数量") = OC_DbFiledVal_Ret_DecimalVal(Dtr("仓库库存数量"))
                dr("仓库库存成本金额") = OC_DbFiledVal_Ret_DecimalVal(Dtr("仓库库存成本金额"))
                dr("仓库库存零售金额") = OC_DbFiledVal_Ret_DecimalVal(Dtr("仓库库存零售金额"))
                dr("仓库库存成本/零售") = Cmp_Mll(dr("仓库库存零售金额"), dr("仓库库存成本金额"))
                Dt.Rows.Add(dr)

            Next
            '排序
            Dim tmpdv As DataView = Dt.DefaultView
            ' Sorting through the DefaultView and ToTable gives a new table in ranked order. The
            ' 序号 values set in the loop follow category order, so they are rewritten afterwards.
            tmpdv.Sort = "销售数量 Desc,销售金额 desc"
            Dim TmpDt As DataTable = tmpdv.ToTable
            '增加序号
            For I = 0 To TmpDt.Rows.Count - 1

                TmpDt.Rows(I)("序号") = I + 1
            Next

            CLass_Dgv.T_Dt = TmpDt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售金额").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)
            ' The stock cost/retail ratio on the totals row is recomputed from the summed amounts,
            ' as the margin is.
            DGV.Rows(DGV.Rows.Count - 1).Cells("仓库库存成本/零售").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("仓库库存零售金额").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("仓库库存成本金额").Value)
            Check_Qx()
        Catch ex As Exception
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            If IsNothing(Dtr) = False Then Dtr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Passes the cost, profit and margin column names to Set_DGV_YgQx, then hides the
    ''' per-warehouse stock columns unless they are both requested and available. The existence
    ''' check is needed because level-mode tables have no per-warehouse columns.
    ''' </summary>
    Private Sub Check_Qx()
        '更改所在列
        Dim AryQxlist() As String = New String() {"销售成本", "销售毛利", "毛利率"}
        Dim AryCol() As String = New String() {}

        Call Set_DGV_YgQx(DGV, AryQxlist, AryCol)
        If (chkdisp_kcsl.Checked = False) OrElse (chkdisp_kcsl.Visible = False) Then
            For I = 0 To cmbck.Items.Count - 1
                If Check_DGV_ColName_Exist_Flag(DGV, cmbck.Items(I).ToString) = False Then Continue For
                DGV.Columns(cmbck.Items(I).ToString).Visible = False
            Next
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the sales detail form with the same dates, warehouse and store, and sets its filter to
    ''' the group in the current row. When there is no current row, or the current row is the last
    ''' (totals) row, a blank filter is set instead. Frm.Find_sp runs only after all the filters
    ''' have been set.
    ''' </summary>
    Private Sub lookmx()
        Dim Frm As New frmreport_spxsmxb
        If Frm Is Nothing OrElse Frm.IsDisposed = True Then
            Exit Sub
        End If

        Frm.Show()
        Frm.Find_SP_Window_FLag_SetAndRet = True
        Frm.UC_find_windows_sp1.Disp_State_Flag = True
        Frm.DTPrq1.Value = Me.DTPrq1.Value
        Frm.DTPrq2.Value = Me.DTPrq2.Value
        Frm.cmbck.Text = cmbck.Text
        Frm.cmbStoreName.Text = Me.cmbStoreName.Text
        If optcbs.Checked Then
            Dim cbs_name As String
            If IsNothing(DGV.CurrentRow) = False AndAlso DGV.CurrentRow.Index <> DGV.Rows.Count - 1 Then


                cbs_name = DGV.CurrentRow.Cells("出版社").Value.ToString
            Else
                cbs_name = ""
            End If
            Frm.UC_find_windows_sp1.cmbcbs.Text = cbs_name
        End If
        ' Level modes also fill 类别, so a level row opens the detail form for that category name.
        If optlb.Checked Or optlevel1lb.Checked Or optlevel2lb.Checked Then
            Dim lb As String
            If IsNothing(DGV.CurrentRow) = False AndAlso DGV.CurrentRow.Index <> DGV.Rows.Count - 1 Then
                lb = DGV.CurrentRow.Cells("类别").Value.ToString

            Else
                lb = ""
            End If
            Frm.UC_find_windows_sp1.CmbLb.Text = lb
            Frm.UC_find_windows_sp1.Disp_State_Flag = False
        End If
        If optqtsx1.Checked Then
            Dim qtsx1 As String
            If IsNothing(DGV.CurrentRow) = False AndAlso DGV.CurrentRow.Index <> DGV.Rows.Count - 1 Then
                qtsx1 = DGV.CurrentRow.Cells("其它属性1").Value.ToString
            Else
                qtsx1 = ""
            End If
            Frm.UC_find_windows_sp1.cmbqtsx1.Text = qtsx1
        End If
        If optkh.Checked Then
            Dim kh As String
            If IsNothing(DGV.CurrentRow) = False AndAlso DGV.CurrentRow.Index <> DGV.Rows.Count - 1 Then
                kh = DGV.CurrentRow.Cells("单位名称").Value.ToString

            Else
                kh = ""
            End If
            Frm.Uc_kh1.SetMc(kh)
            Frm.UC_find_windows_sp1.Disp_State_Flag = False
        End If
        If optsp.Checked Then
            Dim txm As String
            If IsNothing(DGV.CurrentRow) = False AndAlso DGV.CurrentRow.Index <> DGV.Rows.Count - 1 Then
                txm = DGV.CurrentRow.Cells("条形码").Value.ToString

            Else
                txm = ""
            End If
            Frm.UC_find_windows_sp1.Txttxm.Text = txm
            Frm.UC_find_windows_sp1.Disp_State_Flag = False
        End If

        Frm.Find_sp()
    End Sub
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click
        lookmx()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        lookmx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)

    End Sub
    ''' <summary>
    ''' A change of radio button raises this event for both the button that lost its check and the
    ''' one that gained it. Only the checked one runs a search, so each switch queries once. Events
    ''' raised before the form is visible are ignored.
    ''' </summary>
    Private Sub optlb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optlb.CheckedChanged, optcbs.CheckedChanged, optqtsx1.CheckedChanged, optsp.CheckedChanged, optkh.CheckedChanged, optlevel1lb.CheckedChanged, optlevel2lb.CheckedChanged
        If Me.Visible = False Then Exit Sub
        If optlevel1lb.Checked Or optlevel2lb.Checked Then
            panrecnum.Visible = False
        Else
            panrecnum.Visible = True
        End If
        If CType(sender, RadioButton).Checked = True Then
            Re_height(CType(sender, RadioButton))
            BtnFind_Click_1(Me, Nothing)
        End If
    End Sub
    Private Sub Re_height(ByRef Opt As RadioButton)

        Select Case Opt.Name
            Case optsp.Name
                pansp.Visible = True
            Case Else
                pansp.Visible = False
        End Select
        ' The search area is the condition and find panels, plus the product panel when it is
        ' visible.
        Pan_find.Height = pantj.Height + panfind.Height + IIf(pansp.Visible = True, pansp.Height, 0)
    End Sub


    Private Sub btncreat_cgth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncreat_cgth.Click
        Cread_Data()
    End Sub

    ''' <summary>
    ''' Collects bkid and 销售数量 from every grid row (Yes) or only from selected rows (No), and passes
    ''' them as parallel arrays to Creat_New_Windows_jh_bh. Rows whose bkid gives 0 from
    ''' OC_DbFiledVal_Ret_IntegetVal are skipped, and if every row is skipped no document is
    ''' created.
    ''' </summary>
    Private Sub Cread_Data()

        Dim bkid() As Long = Nothing
        Dim sl() As Decimal = Nothing
        Dim TmpI As Integer = -1
        '得到 数量
        Dim StrDgv_Sl_Col = "销售数量"


        Dim Xz As MsgBoxResult = MsgBox("选择的商品:" & vbNewLine & "是(Yes):所有商品" & vbNewLine & "否(No ):选中的商品" & vbNewLine & "取消(Cancel):返回", MsgBoxStyle.YesNoCancel)
        If Xz = MsgBoxResult.Cancel Then Exit Sub
        For Each dgvr As DataGridViewRow In DGV.Rows
            If Xz = MsgBoxResult.Yes Or (Xz = MsgBoxResult.No And dgvr.Selected) Then
                If OC_DbFiledVal_Ret_IntegetVal(dgvr.Cells("bkid").Value) <> 0 Then
                    TmpI += 1
                    ReDim Preserve bkid(TmpI), sl(TmpI)
                    bkid(TmpI) = dgvr.Cells("bkid").Value
                    sl(TmpI) = OC_DbFiledVal_Ret_DecimalVal(dgvr.Cells(StrDgv_Sl_Col).Value)
                End If
            End If
        Next
        If TmpI = -1 Then
            MessageBox.Show("没有商品需要生成单据！")
            Exit Sub
        End If
        '得到数量与bkid
        Creat_New_Windows_jh_bh(bkid, sl, "")

    End Sub

    Private Sub frmreport_xsph_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The same layout rules as Re_height and the option handler are applied once the form is
        ' first shown, because the option handler ignores events before then.
        Pan_find.Height = pantj.Height + panfind.Height + IIf(pansp.Visible = True, pansp.Height, 0)
        If optlevel1lb.Checked Or optlevel2lb.Checked Then
            panrecnum.Visible = False
        Else
            panrecnum.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Ticking or clearing the stock box reruns the search, since per-warehouse stock is read only
    ''' during a search.
    ''' </summary>
    Private Sub chkdisp_kcsl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkdisp_kcsl.CheckedChanged
        BtnFind_Click_1(Me, Nothing)
    End Sub


    Private Sub CmbLb_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbLb.SelectedValueChanged
        BtnFind_Click_1(Me, Nothing)
    End Sub

    Private Sub BtnLb_GEt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLb_GEt.Click
        Dim FRM As New frmlb
        If FRM Is Nothing OrElse FRM.IsDisposed = True Then
            Exit Sub
        End If
        FRM.Set_Item_Type = "商品"
        FRM.Allow_Edit = False
        ' Only a dialog closed with OK changes the category; cancelling keeps the current text.
        If FRM.ShowDialog() = DialogResult.OK Then
            CmbLb.Text = FRM.Get_SelectNode_Text
        End If
        FRM.Dispose()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim Frm As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        If Frm Is Nothing OrElse Frm.IsDisposed = True Then
            Exit Sub
        End If
        Frm.Left = MousePosition.X
        Frm.Top = MousePosition.Y
        Frm.ShowDialog()
        Frm.Dispose()


        ' The column-settings dialog can change column visibility, so the column rules are applied
        ' again afterwards.
        Check_Qx()
    End Sub
    ''' <summary>
    ''' Builds the layout key as form.grid.option. If more than one option were checked, the last
    ''' matching If would win, with optkh highest.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Dim Opt_Name As String = ""

        If optsp.Checked Then Opt_Name = optsp.Name
        If optlevel1lb.Checked Then Opt_Name = optlevel1lb.Name
        If optlevel2lb.Checked Then Opt_Name = optlevel2lb.Name
        If optlb.Checked Then Opt_Name = optlb.Name
        If optcbs.Checked Then Opt_Name = optcbs.Name
        If optqtsx1.Checked Then Opt_Name = optqtsx1.Name
        If optkh.Checked Then Opt_Name = optkh.Name

        Return Me.Name & "." & DGV.Name & "." & Opt_Name
    End Function

End Class
