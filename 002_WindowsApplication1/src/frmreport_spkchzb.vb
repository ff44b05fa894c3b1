' Builds a stock summary report per product for a chosen date range and warehouse, with optional
' product filters. Find_sp assembles nested SQL for each product's opening balance, inbound and
' outbound movements, then loads the result into a DataTable. It derives the closing columns, has
' Class_SQLRD_DT_DGV add a sum row and fill DGV, and groups the headers under two-level spans.
' Printing, charting and the detail drill-down reuse that grid and the current filter settings.
' The filter panel's visibility and whether its SQL is used both follow Find_SP_Window_FLag,
' changed through its property.
Option Compare Text
''' <summary>
''' 商品库存汇总表
''' </summary>
''' <remarks></remarks>
Public Class frmreport_spkchzb
    ''' <summary>
    ''' Holds the table, grid, layout key and sum settings from the last query; header clicks on the
    ''' grid are also routed through it.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced by a new DataTable on every query.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' 进入商品筛选界面的标志
    ''' </summary>
    ''' <remarks></remarks>
    Dim Find_SP_Window_FLag As Boolean = False

    ''' <summary>
    ''' Checks the report permission before filling the product filter control; when the check fails
    ''' the form is closed and the filter control is not filled.
    ''' </summary>
    Sub New()
        InitializeComponent()
        SetIcon(Me)
        If OC_Check_Ygqx("报表_商品库存汇总表\明细表", True, "") = False Then Me.Close() : Exit Sub
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
    End Sub

    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Goes through the property, not the field, so the button text and panel height match the
        ' initial flag (False, panel collapsed).
        Me.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
    Private Sub btnfind_sp_Click(sender As System.Object, e As System.EventArgs) Handles btnfind_sp.Click
        ' Toggles through the property so Find_SP_Windows_Disp relayouts the panel.
        Me.Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' 进入商品筛选界面的标志
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Me.Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)
            ' Find_sp reads this field to decide whether the filter SQL is used, so it always
            ' matches what the panel shows.
            Me.Find_SP_Window_FLag = value
            ' Setting the field directly would leave the button text and panel height stale.
            Call Find_SP_Windows_Disp()
        End Set
    End Property

    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the panel tall enough to show the whole filter control when it changes size.
        Pan_find.Height = Me.UC_find_windows_sp1.Height + Me.UC_find_windows_sp1.Top
    End Sub
    ''' <summary>
    ''' Collapsed, the panel shrinks to the height of pandj; expanded, it reaches the bottom edge of
    ''' the filter control.
    ''' </summary>
    Private Sub Find_SP_Windows_Disp()
        If Me.Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            Me.UC_find_windows_sp1.Visible = False
            Me.Pan_find.Height = Me.pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            Me.UC_find_windows_sp1.Visible = True
            Me.Pan_find.Height = Me.UC_find_windows_sp1.Top + Me.UC_find_windows_sp1.Height
        End If
    End Sub
 
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Start and end dates come from shared helpers; the warehouse list includes the entry
        ' "所有仓库", which the query code compares by text.
        Me.DTPrq1.Value = Get_ReportFind_Start_Date()
        Me.DTPrq2.Value = Get_ReportFind_End_Date()
        Call Fill_Ck(Me.cmbck, YwDj_Type.Bs_zsd, True, True, True)
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' Columns 10 to 21 show their column Name instead of the grouped header text while printing
        ' and are restored after the dialog closes. Otherwise the printout would repeat "数量", "金额"
        ' and "码洋" under each group with no group title.
        Dim sumcol_begin As Integer = 10
        Dim sumcol_end As Integer = 21
        ' Clamps to the last column index so a grid with fewer columns doesn't throw; with 15
        ' columns the loop stops at 14, and with fewer than 11 it does not run.
        If sumcol_end > Me.DGV.Columns.Count - 1 Then sumcol_end = Me.DGV.Columns.Count - 1
        ' Sized to the column count so each saved header sits at its column's own index.
        Dim strs(Me.DGV.Columns.Count - 1) As String
        For i = sumcol_begin To sumcol_end
            strs(i) = Me.DGV.Columns(i).HeaderText
            Me.DGV.Columns(i).HeaderText = Me.DGV.Columns(i).Name

        Next
        ' Passes the grid, its layout key, the report title and the date range as two lines of
        ' subtitle.
        Dim Dgv_frm As New frmprndgv(Me.DGV, Me.Get_Tab_Dgv_Name, "商品库存汇总表", "起始时间:" & Me.DTPrq1.Text & vbCrLf & "终止时间:" & Me.DTPrq2.Text)
        If Not (Dgv_frm Is Nothing OrElse Dgv_frm.IsDisposed) Then
            Dgv_frm.ShowDialog()
            Dgv_frm.Dispose()
        End If
        ' Restores the grouped labels after the dialog is closed.
        For i = sumcol_begin To sumcol_end
            Me.DGV.Columns(i).HeaderText = strs(i)
        Next

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub

    Private Sub btnchart_Click(sender As Object, e As EventArgs) Handles btnchart.Click
        ' Only quantity and amount columns are charted; the 码洋 columns are left out.
        Dim AN_Status() As String = {"上期结存数量", "上期结存金额", "本期入库数量", "本期入库金额", "本期出库数量", "本期出库金额", "本期结存数量", "本期结存金额"}
        ' Uses 品名 as the category column.
        Call Chart_Disp(Me.DGV, Me.LBmain.Text, "品名", AN_Status, Me.DGV.Rows.Count - 1, False)
    End Sub


    ''' <summary>
    ''' 统计出入汇总表(内部函数)
    ''' </summary>
    ''' <remarks></remarks>
    Sub Find_sp()
        ' Stops before any query when this check returns False.
        If QEM_NORLEREL_msf_no_dispdata("kh") = False Then Exit Sub

        Dim sumcol_Text As String = "品名"
        ' The same twelve columns that later get grouped headers; the summary caption goes in the
        ' 品名 column.
        Dim sumcol_hjcols() As String = {"上期结存数量", "上期结存金额", "上期结存码洋", "本期入库数量", "本期入库金额", "本期入库码洋", "本期出库数量", "本期出库金额", "本期出库码洋", "本期结存数量", "本期结存金额", "本期结存码洋"}

        Dim Sqlstr As String = ""
        Dim Sqlstr1 As String
        Dim Sqlstr2 As String
        Dim Sqlstr3 As String

        Dim dr_reader As OleDb.OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When the panel is collapsed Sqlstr stays empty, every "Sqlstr <> """ test below is
            ' skipped, and all products in bookinfo are reported.
            If Find_SP_Window_FLag = True Then
                Sqlstr = UC_find_windows_sp1.Get_SQLstr("", cmbck.Text)

            End If
            ' Mode 0 works forward from the closing table 结帐表_商品 plus movements; any other mode
            ' works backward from current stock minus movements since the start date.
            If LOA_Int_sqjc_comput_mode = 0 Then
                '商品库存出入库汇总表的结存，需要用查询结帐表按不同方式获取，可参考售货员的产品销售（合计）统计
                Dim Jz_Date As Date = Get_Jz_Date(Me.DTPrq1.Value)
                ' A closing exactly one second before the start (closing at 23:59:59, start at
                ' 00:00:00 next day) is already the opening balance, so no movement query is
                ' needed.
                If Jz_Date = Me.DTPrq1.Value.AddSeconds(-1) Then
                    ' For all warehouses the closing rows are summed per bkid; otherwise only the
                    ' chosen warehouse's row is used. Quotes in the name are doubled to keep the
                    ' SQL literal intact.
                    If cmbck.Text = "所有仓库" Then
                        Sqlstr1 = "select bkid,sum(结余数量) as 结余数量,sum(结余金额) as 结余金额 from 结帐表_商品 where 结帐日期=###" & Jz_Date.ToString(OC_format_DateTime) & "### group by bkid"
                    Else
                        Sqlstr1 = "select bkid,结余数量,结余金额 from 结帐表_商品 where 结帐日期=###" & Jz_Date.ToString(OC_format_DateTime) & "### and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                    End If
                    ' The left join keeps every product even without a closing row; in this branch
                    ' missing values are not replaced by 0 in SQL.
                    Sqlstr2 = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2,bookinfo.单位,bookinfo.单价,出版社,退货日期,jzb.结余数量 as 上期结存数量,jzb.结余金额 as 上期结存金额  from bookinfo left join (" & Sqlstr1 & ") jzb on bookinfo.bkid=jzb.bkid"
                    If Sqlstr <> "" Then Sqlstr2 = Sqlstr2 & " where (" & Sqlstr & ")"
                Else
                    ' An earlier closing exists, so the movements between it and the start date
                    ' are added on top.
                    If Jz_Date <> OC_Min_Date Then
                        If cmbck.Text = "所有仓库" Then
                            Sqlstr1 = "select bkid,sum(结余数量) as 结余数量,sum(结余金额) as 结余金额  "
                            Sqlstr1 = Sqlstr1 & " from 结帐表_商品 "
                            Sqlstr1 = Sqlstr1 & " where 结帐日期=###" & Jz_Date.ToString(OC_format_DateTime) & "###  group by bkid"
                        Else
                            Sqlstr1 = "select bkid, 结余数量, 结余金额  "
                            Sqlstr1 = Sqlstr1 & " from 结帐表_商品 "
                            Sqlstr1 = Sqlstr1 & " where 结帐日期=###" & Jz_Date.ToString(OC_format_DateTime) & "###  and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                        End If

                        Dim Sqlstr1_dt As String
                        ' 库存动态表 stores signed quantities (inbound positive, outbound negative, as
                        ' the inbound and outbound queries below show), so the sums give the net
                        ' change.
                        Sqlstr1_dt = "select bkid,sum(数量) as 动态数量,sum(成本金额) as 动态成本金额  "
                        Sqlstr1_dt = Sqlstr1_dt & " from 库存动态表 "
                        ' Both bounds are strict: rows stamped exactly at the closing date or
                        ' exactly at the start date are excluded.
                        Sqlstr1_dt = Sqlstr1_dt & " where 日期 > ###" & Jz_Date.ToString(OC_format_DateTime) & "### and 日期< ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                        If cmbck.Text <> "所有仓库" Then Sqlstr1_dt = Sqlstr1_dt & " and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                        Sqlstr1_dt = Sqlstr1_dt & " group by bkid "


                        ' Access lacks two-argument ISNULL, so iif(ISNULL(x),0,x) is used there;
                        ' other databases use ISNULL(x,0).
                        Select Case LOC_Str_DbType
                            Case "access"
                                Sqlstr2 = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2,bookinfo.单位,bookinfo.单价,出版社,退货日期, iif(ISNULL(jzb.结余数量), 0 ,jzb.结余数量)  as 上期结存数量, iif(ISNULL(jzb.结余金额), 0 ,jzb.结余金额) as 上期结存金额 "
                            Case Else
                                Sqlstr2 = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2,bookinfo.单位,bookinfo.单价,出版社,退货日期,ISNULL(jzb.结余数量,0) as 上期结存数量,ISNULL(jzb.结余金额,0) as 上期结存金额 "
                        End Select
                        Sqlstr2 = Sqlstr2 & " from bookinfo left join (" & Sqlstr1 & ") jzb on bookinfo.bkid=jzb.bkid"
                        If Sqlstr <> "" Then Sqlstr2 = Sqlstr2 & " where (" & Sqlstr & ")"

                        ' Wraps the closing query as sp and adds the net movement; a closing of
                        ' 100 with net +20 in between gives an opening of 120.
                        Select Case LOC_Str_DbType
                            Case "access"
                                Sqlstr2 = "select sp.bkid, sp.条形码,sp.品名,sp.类别,sp.其它属性2,sp.单位,sp.单价,出版社,退货日期,(sp.上期结存数量 + iif(ISNULL(dtb.动态数量), 0 ,dtb.动态数量)) as 上期结存数量,(sp.上期结存金额+  iif(ISNULL(dtb.动态成本金额), 0 ,dtb.动态成本金额)  ) as 上期结存金额  from (" & Sqlstr2 & ") as sp left join (" & Sqlstr1_dt & ") dtb on sp.bkid=dtb.bkid"

                            Case Else
                                Sqlstr2 = "select sp.bkid, sp.条形码,sp.品名,sp.类别,sp.其它属性2,sp.单位,sp.单价,出版社,退货日期,(sp.上期结存数量 + ISNULL(dtb.动态数量,0)) as 上期结存数量,(sp.上期结存金额+ ISNULL(dtb.动态成本金额,0) ) as 上期结存金额  from (" & Sqlstr2 & ") as sp left join (" & Sqlstr1_dt & ") dtb on sp.bkid=dtb.bkid"

                        End Select
                    Else


                        ' No closing date found, so the opening balance is the sum of all
                        ' movements before the start date.
                        Dim Sqlstr1_dt As String
                        Sqlstr1_dt = "select bkid,sum(数量) as 动态数量,sum(成本金额) as 动态成本金额  "
                        Sqlstr1_dt = Sqlstr1_dt & " from 库存动态表 "
                        Sqlstr1_dt = Sqlstr1_dt & " where  日期< ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                        If cmbck.Text <> "所有仓库" Then Sqlstr1_dt = Sqlstr1_dt & " and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                        Sqlstr1_dt = Sqlstr1_dt & " group by bkid "

                        Select Case LOC_Str_DbType
                            Case "access"
                                Sqlstr2 = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2,bookinfo.单位,bookinfo.单价,出版社,退货日期,iif(ISNULL(dtb.动态数量), 0 ,dtb.动态数量)  as 上期结存数量,iif(ISNULL(dtb.动态成本金额), 0 ,dtb.动态成本金额) as 上期结存金额 "
                            Case Else
                                Sqlstr2 = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2,bookinfo.单位,bookinfo.单价,出版社,退货日期,ISNULL(dtb.动态数量,0) as 上期结存数量,ISNULL(dtb.动态成本金额,0) as 上期结存金额 "
                        End Select
                        Sqlstr2 = Sqlstr2 & " from bookinfo left join (" & Sqlstr1_dt & ") dtb on bookinfo.bkid=dtb.bkid"
                        If Sqlstr <> "" Then Sqlstr2 = Sqlstr2 & " where (" & Sqlstr & ")"
                    End If
                End If
            Else

                ' Movements from the start date onward with no upper bound; with current stock 50
                ' and net +30 since the start, the opening is 20.
                Sqlstr1 = "select bkid,sum(数量) as 出入库数量,sum(成本金额) as 出入库成本金额  "
                Sqlstr1 = Sqlstr1 & " from 库存动态表 "
                Sqlstr1 = Sqlstr1 & " where  日期>= ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "###"
                ' No bookinfo join here, so the product filter is applied through an IN subquery.
                If Sqlstr <> "" Then Sqlstr1 = Sqlstr1 & " and  bkid in ( select bkid from bookinfo where " & Sqlstr & " )"


                If cmbck.Text <> "所有仓库" Then Sqlstr1 = Sqlstr1 & " and 库存动态表.仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                Sqlstr1 = Sqlstr1 & " group by bkid "

                ' A single warehouse takes its stock from book仓库; all warehouses use bookinfo.数量.
                If cmbck.Text <> "所有仓库" Then
                    Dim cp_Sqlstr As String
                    cp_Sqlstr = "select bkid , 数量 from  book仓库  where 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
                    Dim Sqlstr2_cp As String
                    ' Products without a row in book仓库 get a null 仓库库存, and SQL arithmetic then
                    ' makes their opening values null.
                    Sqlstr2_cp = "select bookinfo.* , ck.数量 as 仓库库存 from  bookinfo   left join (" & cp_Sqlstr & ") ck on bookinfo.bkid=ck.bkid  "
                    If Sqlstr <> "" Then Sqlstr2_cp = Sqlstr2_cp & " where (" & Sqlstr & ")"

                    Select Case LOC_Str_DbType
                        Case "access"
                            Sqlstr2 = "select cp.bkid, cp.条形码,cp.品名,cp.类别,cp.其它属性2,cp.单位,cp.单价,出版社,退货日期, " & _
                                                                 " ( cp.仓库库存-  iif(ISNULL(dtb.出入库数量), 0 ,dtb.出入库数量)    ) as 上期结存数量, " & _
                                                                 " ( (cp.仓库库存 * cp.成本单价)-  iif(ISNULL(dtb.出入库成本金额), 0 ,dtb.出入库成本金额)    ) as 上期结存金额  " & _
                                                           " from (" & Sqlstr2_cp & ") as cp  left join (" & Sqlstr1 & ") dtb on cp.bkid=dtb.bkid"

                        Case Else
                            Sqlstr2 = "select cp.bkid, cp.条形码,cp.品名,cp.类别,cp.其它属性2,cp.单位,cp.单价,出版社,退货日期, " & _
                                                     " ( cp.仓库库存-   ISNULL(dtb.出入库数量, 0 )    ) as 上期结存数量, " & _
                                                     " ( (cp.仓库库存 * cp.成本单价)-   ISNULL(dtb.出入库成本金额, 0  )    ) as 上期结存金额  " & _
                                               " from (" & Sqlstr2_cp & ") as cp  left join (" & Sqlstr1 & ") dtb on cp.bkid=dtb.bkid"

                    End Select
                Else
                    Select Case LOC_Str_DbType
                        Case "access"
                            Sqlstr2 = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2,bookinfo.单位,bookinfo.单价,出版社,退货日期, " & _
                                                                " ( bookinfo.数量-  iif(ISNULL(dtb.出入库数量), 0 ,dtb.出入库数量)    ) as 上期结存数量, " & _
                                                                " ( (bookinfo.数量 * bookinfo.成本单价)-  iif(ISNULL(dtb.出入库成本金额), 0 ,dtb.出入库成本金额)    ) as 上期结存金额  " & _
                                                          " from bookinfo left join (" & Sqlstr1 & ") dtb on bookinfo.bkid=dtb.bkid"
                        Case Else
                            Sqlstr2 = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2,bookinfo.单位,bookinfo.单价,出版社,退货日期, " & _
                                                                "bookinfo.数量-  ISNULL(dtb.出入库数量,0)    as 上期结存数量, " & _
                                                               "   (bookinfo.数量 * bookinfo.成本单价)- ISNULL(dtb.出入库成本金额,0)   as 上期结存金额 " & _
                                                         " from bookinfo left join (" & Sqlstr1 & ") dtb on bookinfo.bkid=dtb.bkid"

                    End Select
                    ' Here the filter is applied after the join, whereas the warehouse branch
                    ' applies it inside Sqlstr2_cp.
                    If Sqlstr <> "" Then Sqlstr2 = Sqlstr2 & " where (" & Sqlstr & ")"
                End If

            End If
            ' Inbound is every movement with quantity >= 0 inside the range, inclusive at both
            ' ends; zero-quantity rows count as inbound.
            Sqlstr1 = "select 库存动态表.bkid,sum(库存动态表.数量) as 本期入库数量,sum(库存动态表.成本金额) as 本期入库金额 "
            Sqlstr1 = Sqlstr1 & "  from 库存动态表 "
            ' bookinfo is joined only when a filter exists, because the filter refers to its
            ' columns.
            If Sqlstr <> "" Then Sqlstr1 = Sqlstr1 & " left join bookinfo on 库存动态表.bkid=bookinfo.bkid"
            Sqlstr1 = Sqlstr1 & " where 日期 >= ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Sqlstr1 = Sqlstr1 & " and 库存动态表.数量>=0"

            If Sqlstr <> "" Then Sqlstr1 = Sqlstr1 & " and  " & Sqlstr

            If cmbck.Text <> "所有仓库" Then Sqlstr1 = Sqlstr1 & " and 库存动态表.仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            Sqlstr1 = Sqlstr1 & " group by 库存动态表.bkid"

            ' First layer of the result: opening rows with inbound totals attached by bkid.
            Sqlstr3 = "select sp.*, 本期入库数量,本期入库金额 from   (" & Sqlstr2 & ") as sp left join  (" & Sqlstr1 & ") as dtb   on sp.bkid=dtb.bkid"

            ' Outbound rows are negated so they total as positive values; a row of -5 adds 5.
            Sqlstr1 = "select 库存动态表.bkid,sum(库存动态表.数量*-1) as 本期出库数量,sum(库存动态表.成本金额*-1) as 本期出库金额 "
            Sqlstr1 = Sqlstr1 & "  from 库存动态表 "
            If Sqlstr <> "" Then Sqlstr1 = Sqlstr1 & " left join bookinfo on 库存动态表.bkid=bookinfo.bkid"
            Sqlstr1 = Sqlstr1 & " where 日期 >= ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and 日期 <= ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Sqlstr1 = Sqlstr1 & " and 库存动态表.数量<0"

            If Sqlstr <> "" Then Sqlstr2 = Sqlstr2 & " and  " & Sqlstr

            If cmbck.Text <> "所有仓库" Then Sqlstr1 = Sqlstr1 & " and 库存动态表.仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            Sqlstr1 = Sqlstr1 & " group by 库存动态表.bkid"

            ' Renames 其它属性2 to 供应商 and gives the opening amount and 码洋 a "2" suffix so Decimal
            ' columns can be added under the real names. Each 码洋 is 单价 × the matching quantity.
            Sqlstr3 = "select sp.bkid, sp.条形码,sp.品名,sp.类别,sp.其它属性2 as 供应商,sp.单位,sp.单价,sp.出版社,sp.退货日期," & _
                      "上期结存数量  ,上期结存金额 as 上期结存金额2,sp.单价*上期结存数量 as 上期结存码洋2,本期入库数量,本期入库金额,sp.单价*本期入库数量 as 本期入库码洋,本期出库数量,本期出库金额,sp.单价*本期出库数量 as 本期出库码洋  " & _
                      "from (" & Sqlstr3 & ") as sp left join (" & Sqlstr1 & ") as dtb on sp.bkid=dtb.bkid"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' Fills the reader, which the Finally block closes.
            CNmain.RunSql(Sqlstr3, dr_reader)
            Dt = New DataTable
            Dt.Load(dr_reader)
            ' Row number column in the first position.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            ' Inserting at the ordinal of 本期入库数量 pushes that column right, so after both inserts
            ' the order is 金额, 码洋, then 本期入库数量.
            Dt.Columns.Add("上期结存金额", GetType(Decimal)).SetOrdinal(Dt.Columns("本期入库数量").Ordinal)
            Dt.Columns.Add("上期结存码洋", GetType(Decimal)).SetOrdinal(Dt.Columns("本期入库数量").Ordinal)
            ' The three closing columns go at the end of the table.
            Dt.Columns.Add("本期结存数量", GetType(Decimal))
            Dt.Columns.Add("本期结存金额", GetType(Decimal))
            Dt.Columns.Add("本期结存码洋", GetType(Decimal))
            For i = 0 To Dt.Rows.Count - 1
                ' Copies the loaded values into the Decimal columns added above.
                Dt.Rows(i)("上期结存金额") = Dt.Rows(i)("上期结存金额2")
                Dt.Rows(i)("上期结存码洋") = Dt.Rows(i)("上期结存码洋2")
                Dt.Rows(i)("序号") = i + 1
                ' Closing quantity = opening + inbound - outbound; 120 + 30 - 10 gives 140.
                Dt.Rows(i)("本期结存数量") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("上期结存数量")) + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("本期入库数量")) - OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("本期出库数量"))
                Dt.Rows(i)("本期结存金额") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("上期结存金额")) + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("本期入库金额")) - OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("本期出库金额"))
                ' Closing 码洋 is the closing quantity valued at 单价.
                Dt.Rows(i)("本期结存码洋") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("本期结存数量")) * OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("单价"))
                ' A zero quantity forces its amount and 码洋 to 0, dropping any leftover cost.
                If OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("上期结存数量")) = 0 Then
                    Dt.Rows(i)("上期结存金额") = 0
                    Dt.Rows(i)("上期结存码洋") = 0
                End If
                If OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("本期结存数量")) = 0 Then
                    Dt.Rows(i)("本期结存金额") = 0
                    Dt.Rows(i)("本期结存码洋") = 0
                End If
            Next
            ' After the removals the table reads 序号 0 through 退货日期 9, then the opening group at
            ' 10–12, inbound 13–15, outbound 16–18 and closing 19–21, the indexes the span headers
            ' use below.
            Dt.Columns.Remove("上期结存金额2")
            Dt.Columns.Remove("上期结存码洋2")
            ' The sum row is added over sumcol_hjcols, with the caption in the 品名 column.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            ' Rewrites the last row's closing 码洋 and 金额 as that row's opening + inbound -
            ' outbound, so they balance with the other totals even where the per-row zeroing above
            ' changed single rows.
            Dt.Rows(Dt.Rows.Count - 1)("本期结存码洋") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(Dt.Rows.Count - 1)("上期结存码洋")) + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(Dt.Rows.Count - 1)("本期入库码洋")) - OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(Dt.Rows.Count - 1)("本期出库码洋"))
            Dt.Rows(Dt.Rows.Count - 1)("本期结存金额") = OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(Dt.Rows.Count - 1)("上期结存金额")) + OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(Dt.Rows.Count - 1)("本期入库金额")) - OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(Dt.Rows.Count - 1)("本期出库金额"))

            CLass_Dgv.OC_Dt_To_Dgv()

            Check_Qx()
            ' A fixed 50-pixel header leaves room for the span label above each column name.
            Me.DGV.ColumnHeadersHeight = 50
            Me.DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ' Clears spans from the previous query; each group below is added only when the grid
            ' has enough columns.
            Me.DGV.ClearSpanInfo()
            If Me.DGV.Columns.Count - 1 >= 12 Then
                ' Spans columns 10–12 under one label, and the columns below it show only 数量, 金额
                ' or 码洋; printing swaps these back temporarily.
                Me.DGV.AddSpanHeader(10, 3, "上期结存")
                Me.DGV.Columns(10).HeaderText = "数量" : Me.DGV.Columns(11).HeaderText = "金额" : Me.DGV.Columns(12).HeaderText = "码洋"
            End If
            If Me.DGV.Columns.Count - 1 >= 15 Then
                Me.DGV.AddSpanHeader(13, 3, "本期入库")
                Me.DGV.Columns(13).HeaderText = "数量" : Me.DGV.Columns(14).HeaderText = "金额" : Me.DGV.Columns(15).HeaderText = "码洋"
            End If
            If Me.DGV.Columns.Count - 1 >= 18 Then
                Me.DGV.AddSpanHeader(16, 3, "本期出库")
                Me.DGV.Columns(16).HeaderText = "数量" : Me.DGV.Columns(17).HeaderText = "金额" : Me.DGV.Columns(18).HeaderText = "码洋"
            End If
            If Me.DGV.Columns.Count - 1 >= 21 Then
                Me.DGV.AddSpanHeader(19, 3, "本期结存")
                Me.DGV.Columns(19).HeaderText = "数量" : Me.DGV.Columns(20).HeaderText = "金额" : Me.DGV.Columns(21).HeaderText = "码洋"
            End If
            Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on success and on error: closes the reader, resets the cursor and closes the
            ' progress prompt.
            If IsNothing(dr_reader) = False Then dr_reader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    ''' <summary>
    ''' Passes the amount columns and the quantity columns to the shared permission routine, which
    ''' applies its column rules to DGV.
    ''' </summary>
    Private Sub Check_Qx()
        Dim qita_col() As String = {"上期结存金额", "本期入库金额", "本期出库金额", "本期结存金额"}
        Dim qita_col1() As String = {"上期结存数量", "本期入库数量", "本期出库数量", "本期结存数量"}

        Call Set_DGV_YgQx(Me.DGV, qita_col, qita_col1)
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is handled by the helper that holds the current table.
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        ' Opened at the mouse position with the same layout key as printing and the helper.
        Dim frm As frmDgvMenu = New frmDgvMenu(Me, Me.DGV, Me.Get_Tab_Dgv_Name, Nothing, Nothing)
        With frm
            .Left = System.Windows.Forms.Control.MousePosition.X
            .Top = System.Windows.Forms.Control.MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With
        ' Applies the permission rules again to whatever layout the menu leaves.
        Call Check_Qx()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        ' Layout key made of form and grid names, shared by printing, settings and the helper.
        Return Me.Name & "." & Me.DGV.Name
    End Function

    ''' <summary>
    ''' Opens the detail report for the selected product, copying dates, warehouse, supplier, filter
    ''' values and the panel flag, then runs its query.
    ''' </summary>
    Private Sub btnlookmx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookmx.Click
        Dim Spxm As Long = 0
        If IsNothing(Me.DGV.CurrentRow) = True Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        Spxm = Me.DGV.CurrentRow.Cells("bkid").Value
        Dim look_mx_dgv As New frmreport_spkcmxb
        If (look_mx_dgv Is Nothing OrElse look_mx_dgv.IsDisposed) Then Exit Sub
        With look_mx_dgv
            ' Shown first, then its fields are overwritten with this form's values.
            .Show()
            .DTPrq1.Value = Me.DTPrq1.Value
            .DTPrq2.Value = Me.DTPrq2.Value
            .cmbck.Text = Me.cmbck.Text
            .UC_find_windows_sp1.Uc_Gys1.SetBh(Me.UC_find_windows_sp1.Uc_Gys1.GetBh)
            Call Copy_UC_find_windows_sp(Me.UC_find_windows_sp1, .UC_find_windows_sp1)
            ' Set through the property so the detail form's filter panel and its use of the filter
            ' SQL match this one.
            .Find_SP_Window_FLag_SetAndRet = Me.Find_SP_Window_FLag_SetAndRet
            .Find_sp()
        End With
    End Sub

    Private Sub DGV_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        ' Double-clicking the grid does the same as the detail button.
        Call btnlookmx_Click(Me.DGV, e)
    End Sub

    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click
        Call look_Doc()
    End Sub
    Private Sub look_Doc()
        If Me.DGV.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", 64)
            Exit Sub
        End If
        Dim spa As New Class_SP
        ' Opens the product view for the bkid of the current row.
        Call spa.OPEN_window_SP_Look(Me.DGV.Rows(Me.DGV.CurrentRow.Index).Cells("bkid").Value)
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button opens the grid's shared context handling.
        If e.Button = Windows.Forms.MouseButtons.Right Then Call proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
    End Sub
End Class
