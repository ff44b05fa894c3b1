' Builds a product sales summary: for a date range and a set of filters, it sums sales and
' purchase movements per product from 库存动态表, joins product details from bookinfo, and adds derived
' columns such as gross margin, daily averages and optional per-warehouse stock. The filter
' panel's visibility lives in Find_SP_Window_FLag and is changed through the
' Find_SP_Window_FLag_SetAndRet property, which also lays out the panels. Find_sp fills Dt and
' hands it to CLass_Dgv, which adds a total row and binds it to DGV; Check_Qx then hides columns
' by permission. From the grid the user can open the detail report with the same filters, fill
' supplier text, or start a purchase document from the sales quantities.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OEM_NORLEREL
Public Class frmreport_spxshzb
    ''' <summary>
    ''' Keeps the table, grid and total settings set by Find_sp, so later column header clicks go to
    ''' the same object.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    ''' <summary>
    ''' False at start, so the product filter panel stays hidden until the button toggles it.
    ''' </summary>
    Dim Find_SP_Window_FLag As Boolean = False
     ''' <summary>
     ''' When True, Find_sp orders rows by sales quantity descending instead of by product name.
     ''' </summary>
     Public Phb_Flag As Boolean = False
    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Passes the current flag through the property so the button text, panel visibility and
        ' heights are laid out once the form appears.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)            '设置窗体的图标'
        ' If the user lacks rights for this report, the form is closed and the product filter
        ' control is not filled.
        If OC_Check_Ygqx("报表_商品销售汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
    End Sub

    Private Sub btnfind_sp_Click(sender As System.Object, e As System.EventArgs) Handles btnfind_sp.Click
        ' Each click flips the flag through the property, which redraws the panel.
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    Private Sub UC_find_windows_sp1_Resize(sender As System.Object, e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Ties the panel heights to the filter control's bottom edge whenever it resizes; my_Load
        ' calls this once for the first layout.
        Pansp.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        Pan_find.Height = Pansp.Height + Pansp.Top
    End Sub

    '设置商品选择布标签的可见性
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Set(ByVal value As Boolean)
            Find_SP_Window_FLag = value
            Find_SP_Windows_Disp()
        End Set
        Get
            Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
        End Get
    End Property
    ''' <summary>
    ''' When hidden, the outer panel shrinks to pandj's height; when shown, Pansp ends at the filter
    ''' control's bottom and the outer panel ends at Pansp's bottom.
    ''' </summary>
    Private Sub Find_SP_Windows_Disp()
        If Not Find_SP_Window_FLag Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            Pansp.Visible = False
            Pan_find.Height = pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            Pansp.Visible = True
            Pansp.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
            Pan_find.Height = Pansp.Top + Pansp.Height
        End If
    End Sub

    Private Sub my_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Uc_kh1.Fill_Val(False, DTPrq1)
        Fill_Ck(cmbck, "", True, True, True)
        Fill_Yggh(cmbgh)
        Fill_Yggh(cmbywy)
        Fill_StoreName(cmbStoreName, True, True, True)

         UC_find_windows_sp1_Resize(Me, Nothing)
    End Sub

    Private Sub BtnPrn_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrn.Click
        Dim fr As New frmprndgv(Me.DGV, Me.Name & "." & DGV.Name, "商品销售汇总表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If Not fr Is Nothing AndAlso Not fr.IsDisposed Then
        Else
            Exit Sub
        End If
        fr.ShowDialog()
        fr.Dispose()
    End Sub
 
    Private Sub BtnFind_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Private Sub btnchart_Click(sender As System.Object, e As System.EventArgs) Handles btnchart.Click
        ' The row count minus one leaves out the last grid row, which Find_sp treats as the total
        ' row.
        Chart_Disp(DGV, LBmain.Text, "品名", New String() {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利", "日均数量", "日均金额"}, DGV.Rows.Count - 1, False)
    End Sub
 
    Public Sub Find_sp()

        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub
        DGV.DataSource = Nothing '使不能显示在表中
        Dim Sumcol_Text As String = "品名"
        Dim Sumcol_hjcols As String() = {"销售数量", "销售码洋", "销售实洋", "销售毛利"}

        ' The starting list is replaced: ReDim without Preserve makes room for eight fixed sum
        ' columns followed by one per warehouse name, so three warehouses give indices 0 to 10.
        ReDim Sumcol_hjcols(0 To cmbck.Items.Count - 1 + 8)
        Sumcol_hjcols(0) = "销售数量"
        Sumcol_hjcols(1) = "销售码洋"
        Sumcol_hjcols(2) = "销售实洋"
        Sumcol_hjcols(3) = "销售毛利"
        Sumcol_hjcols(4) = "采购码洋"
        Sumcol_hjcols(5) = "采购实洋"
        Sumcol_hjcols(6) = "销售成本"
        Sumcol_hjcols(7) = "采购数量"
        For i As Integer = 0 To cmbck.Items.Count - 1
            Sumcol_hjcols(i + 8) = cmbck.Items(i).ToString
        Next

        Dim myread As OleDbDataReader = Nothing
        Dim SPSQl As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try
            ' This check sits inside Try, so its early exit still runs Finally, which restores the
            ' cursor and closes the prompt.
            If chkyw_ls.Checked = False And chkyw_pf.Checked = False Then
                MessageBox.Show("至少需要选择一种业务!")
                Exit Sub
            End If
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            '求数量值
            Dim _StrSql As String = "select 库存动态表.bkid,sum(库存动态表.数量) as 销售数量 ,sum(库存动态表.金额) as 销售实洋,sum(库存动态表.成本金额) as 销售成本 "
            _StrSql += " from  库存动态表   "

            ' Filter text is requested only while the product panel is shown; otherwise SPSQl
            ' stays empty, and neither the bookinfo join nor the extra condition is added.
            If Find_SP_Window_FLag Then SPSQl = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
            If SPSQl <> "" Then
                _StrSql += " left join bookinfo on 库存动态表.bkid=bookinfo.bkid"
            End If
            _StrSql += " where 库存动态表.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If SPSQl <> "" Then
                _StrSql += " and  " & SPSQl
            End If
            If Uc_kh1.GetBh <> "" Then
                _StrSql += " and  库存动态表.单位编号 ='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            End If
            ' Both boxes select the wholesale and retail types, and one box selects only its type;
            ' the earlier check rules out neither box being checked.
            If chkyw_pf.Checked And chkyw_ls.Checked Then
                _StrSql += " and 库存动态表.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Lsd & "')"
            Else
                If chkyw_pf.Checked Then _StrSql += " and 库存动态表.业务  in ('" & YwDj_Type.Pf_zsd & "')"
                If chkyw_ls.Checked Then _StrSql += " and 库存动态表.业务  in ('" & YwDj_Type.Lsd & "')"
            End If
            If cmbck.Text <> "所有仓库" Then
                _StrSql += " and 库存动态表.仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            End If
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                _StrSql += " and  库存动态表.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If cmbgh.Text <> "" Then
                _StrSql += " and 库存动态表.工号='" & Replace(cmbgh.Text, "'", "''") & "'"
            End If
            If cmbywy.Text <> "" Then
                _StrSql += " and 库存动态表.业务员='" & Replace(cmbywy.Text, "'", "''") & "'"
            End If
            ' Gives one row per bkid with the summed quantity, amount and cost of the matching
            ' sales movements.
            _StrSql += " group by 库存动态表.bkid"

            '求采购值
            Dim _StrSql2 As String = "select 库存动态表.bkid,sum(库存动态表.数量) as 采购数量,sum(库存动态表.单价*库存动态表.数量) as 采购码洋,sum(库存动态表.金额) as 采购实洋  "
            _StrSql2 += " from  库存动态表   "

            If Find_SP_Window_FLag Then SPSQl = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
            If SPSQl <> "" Then
                _StrSql2 += " left join bookinfo on 库存动态表.bkid=bookinfo.bkid"
            End If
            _StrSql2 += " where 库存动态表.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"

            If SPSQl <> "" Then
                _StrSql2 += " and  " & SPSQl
            End If
            ' Purchases are narrowed only by date, product filter and the purchase type; the
            ' customer, warehouse, store, staff and salesperson choices don't apply to them.
            _StrSql2 += " and 库存动态表.业务  in ('" & YwDj_Type.Jh_zsd & "')"
            _StrSql2 += " group by 库存动态表.bkid"

            '求销售值
            Dim _StrSql3 As String = "select  xsmx.*,cgmx.采购数量,cgmx.采购码洋,cgmx.采购实洋  from  ("
            ' The left join keeps every product with sales; products purchased but not sold in the
            ' range drop out, and unpurchased ones get null purchase columns.
            _StrSql3 += _StrSql + ") xsmx left join ("
            _StrSql3 += _StrSql2 + ") cgmx  on xsmx.bkid=cgmx.bkid"

            ' Sales quantity, amount and cost are multiplied by -1, reversing their sign in the
            ' movement table, while purchase sums keep theirs; 其它属性2 is fetched only to be moved
            ' into 供应商 below.
            Dim _StrSql4 As String = "select  [bookinfo].[bkid],[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[单位],[bookinfo].[单价],[bookinfo].[零售折扣],[bookinfo].[批发折扣1],[bookinfo].[进货折扣],mx.采购数量,mx.采购码洋,mx.采购实洋,mx.销售数量*-1 as 销售数量, mx.销售实洋*-1 as 销售实洋,销售成本*-1 as 销售成本,bookinfo.其它属性2 "
            ' The left join keeps aggregate rows even when bookinfo has no record for their bkid.
            _StrSql4 += " from  (" & _StrSql3 & ") mx left join bookinfo  on mx.bkid=bookinfo.bkid"

            Dim szSql As String = _StrSql4
            If Phb_Flag Then '如果是排行榜，按数量排序
                szSql += " order by mx.销售数量 desc "
            Else
                szSql += " order by bookinfo.品名 "
            End If

            CNmain.RunSql(szSql, myread)

            Dt = New DataTable
            ' The reader is closed in Finally, whether loading succeeds or fails.
            Dt.Load(myread)

            Dt.Columns.Add("序号", GetType(System.Int32)).SetOrdinal(0)
            ' Inserting at 销售实洋's ordinal places 销售码洋 just before it and shifts 销售实洋 one column
            ' right.
            Dt.Columns.Add("销售码洋", GetType(System.Decimal)).SetOrdinal(Dt.Columns("销售实洋").Ordinal)
            Dt.Columns.Add("销售毛利", GetType(System.Decimal))
            Dt.Columns.Add("毛利率", GetType(System.Decimal))
            Dt.Columns.Add("日均数量", GetType(System.Decimal))
            Dt.Columns.Add("日均金额", GetType(System.Decimal))
            Dt.Columns.Add("平均售价", GetType(System.Decimal))

            ' One column per warehouse name; these are filled only when stock display is checked.
            For i As Integer = 0 To cmbck.Items.Count - 1
                Dt.Columns.Add(cmbck.Items(i).ToString, GetType(System.Decimal))
            Next

            Dim myclass_sp As New Class_SP

            '求出间隔了几天
            Dim day_num As Integer = 0
            ' Counts both end days, so the 1st to the 7th gives 7 and a single day gives 1; the
            ' IIf guards below fall back to 1 if the end date is before the start.
            day_num = DateDiff(DateInterval.Day, DTPrq1.Value, DTPrq2.Value) + 1
            For i = 0 To Dt.Rows.Count - 1
                Dt.Rows(i)("序号") = i + 1 '序号
                ' List-price amount is quantity times the product's unit price.
                Dt.Rows(i)("销售码洋") = Dt.Rows(i)("销售数量") * OC_DbFiledVal_Ret_DecimalVal(Dt.Rows(i)("单价")) '销售码洋
                Dt.Rows(i)("销售毛利") = Dt.Rows(i)("销售实洋") - Dt.Rows(i)("销售成本") '销售毛利
                Dt.Rows(i)("毛利率") = Cmp_Mll(CDec(Dt.Rows(i)("销售实洋")), CDec(Dt.Rows(i)("销售毛利"))) '毛利率
                ' For example, 70 sold over 7 days gives 10 per day.
                Dt.Rows(i)("日均数量") = Dt.Rows(i)("销售数量") / IIf(day_num <= 0, 1, day_num) '日均销售量
                Dt.Rows(i)("日均金额") = Dt.Rows(i)("销售实洋") / IIf(day_num <= 0, 1, day_num) '日均金额
                ' A product with zero sales quantity divides by 1, so its average price equals its
                ' sales amount instead of failing.
                Dt.Rows(i)("平均售价") = Dt.Rows(i)("销售实洋") / IIf(Dt.Rows(i)("销售数量") = 0, 1, Dt.Rows(i)("销售数量"))
                '--------显示库存数-----------
                If chkdisp_kcsl.Checked Then
                    ' Rows without a bkid get no stock lookup; otherwise there is one Get_SP_KCSL
                    ' call per warehouse per row.
                    If Dt.Rows(i)("bkid").ToString <> "" Then
                        For j = 0 To cmbck.Items.Count - 1
                            Dt.Rows(i)(cmbck.Items(j).ToString) = myclass_sp.Get_SP_KCSL(Dt.Rows(i)("bkid").ToString, cmbck.Items(j).ToString)
                        Next
                    End If
                End If
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name

            If Not Check_Dt_ColName_Exist_Flag(Dt, "供应商") Then
                Dt.Columns.Add("供应商", GetType(System.String))
            End If

            For i = 0 To Dt.Rows.Count - 1
                If Dt.Rows(i).RowState = DataRowState.Deleted Then
                Else
                    ' Deleted rows are skipped because their values can't be read; the rest copy
                    ' 其它属性2 into 供应商 before that source column is dropped.
                    Dt.Rows(i)("供应商") = Dt.Rows(i)("其它属性2")
                End If
            Next

            Dt.Columns.Remove("其它属性2")
            ' The total row is added to the table before binding, so it ends up as the grid's last
            ' row.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()

            ' 毛利率 is not among the summed columns, so the total row's rate is computed from the
            ' summed sales amount and margin.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售实洋").Value), CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value))

            ' Runs after binding because it works on DGV's columns.
            Check_Qx()   '检查权限

        Catch ex As Exception
            ' The prompt is closed here and again in Finally.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        Finally
            If Not IsNothing(myread) Then myread.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        Dim Hjcloumn_Name As String() = {"销售成本", "销售毛利", "毛利率", "进货折扣"}
        Dim kcsl_ckmcs As String()

        ' Warehouse names plus 库存数量 form the stock column list that is passed to Set_DGV_YgQx
        ' together with the cost and margin columns.
        ReDim kcsl_ckmcs(0 To cmbck.Items.Count - 1)
        For i As Integer = 0 To cmbck.Items.Count - 1
            kcsl_ckmcs(i) = cmbck.Items(i).ToString
        Next
        ' Grows the array by one to append 库存数量 after the warehouse names; for example, two
        ' warehouses give indices 0 to 2.
        ReDim Preserve kcsl_ckmcs(0 To kcsl_ckmcs.GetUpperBound(0) + 1)
        kcsl_ckmcs(kcsl_ckmcs.GetUpperBound(0)) = "库存数量"

        Set_DGV_YgQx(DGV, Hjcloumn_Name, kcsl_ckmcs)
        ' Without stock display, the warehouse columns are hidden whatever the permission step
        ' left visible.
        If chkdisp_kcsl.Checked = False Then
            For i As Integer = 0 To cmbck.Items.Count - 1
                If DGV.Columns.Contains(cmbck.Items(i).ToString) Then DGV.Columns(cmbck.Items(i).ToString).Visible = False
            Next
        End If
    End Sub
    Private Sub BtnDgvSet_Click(sender As System.Object, e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fr As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        fr.Left = Control.MousePosition.X   '将鼠标所在的horizontal作为小窗体出现的横坐标
        fr.Top = Control.MousePosition.Y     '将鼠标所在的vertical作为小窗体出现的纵坐标
        fr.ShowDialog()
        fr.Dispose()
        ' Reapplies the permission and stock column rules after the settings dialog closes.
        Check_Qx()
    End Sub

    Private Sub Btnclose_Click(sender As System.Object, e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    '查看销售明细表
    Private Sub lookmx()
        Dim DJ_bh As Long
        ' No current row, or the last (total) row, gives 0, which opens the detail report without
        ' a barcode filter.
        If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            DJ_bh = 0
        Else
            DJ_bh = OC_DbFiledVal_Ret_IntegetVal(DGV.CurrentRow.Cells("bkid").Value)
        End If

        Dim myfrmReport_spxsmxb As New frmreport_spxsmxb
        If Not myfrmReport_spxsmxb Is Nothing AndAlso Not myfrmReport_spxsmxb.IsDisposed Then
        Else
            Exit Sub
        End If

        ' The detail form is shown before its filters are copied, so its own Find_sp is called
        ' explicitly at the end to run with them.
        myfrmReport_spxsmxb.Show()
        Copy_UC_find_windows_sp(UC_find_windows_sp1, myfrmReport_spxsmxb.UC_find_windows_sp1)
        myfrmReport_spxsmxb.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag_SetAndRet
        myfrmReport_spxsmxb.UC_find_windows_sp1.Uc_Gys1.SetBh(UC_find_windows_sp1.Uc_Gys1.GetBh())
        ' A product row narrows the detail to that product's barcode, matched exactly; the total
        ' row keeps only the copied filters.
        If DJ_bh <> 0 Then
            myfrmReport_spxsmxb.UC_find_windows_sp1.Txttxm.Text = DGV.CurrentRow.Cells("条形码").Value.ToString
            myfrmReport_spxsmxb.UC_find_windows_sp1.chkFind_SPbh_mhcz.Checked = False
            myfrmReport_spxsmxb.Find_SP_Window_FLag_SetAndRet = True
        End If
        myfrmReport_spxsmxb.Uc_kh1.SetBh(Uc_kh1.GetBh)
        myfrmReport_spxsmxb.cmbgh.Text = cmbgh.Text
        myfrmReport_spxsmxb.cmbywy.Text = cmbywy.Text
        myfrmReport_spxsmxb.DTPrq1.Value = DTPrq1.Value
        myfrmReport_spxsmxb.DTPrq2.Value = DTPrq2.Value
        myfrmReport_spxsmxb.cmbck.Text = cmbck.Text
        myfrmReport_spxsmxb.cmbStoreName.Text = cmbStoreName.Text
        myfrmReport_spxsmxb.chkyw_ls.Checked = chkyw_ls.Checked
        myfrmReport_spxsmxb.chkyw_pf.Checked = chkyw_pf.Checked

        myfrmReport_spxsmxb.Find_sp()
    End Sub


    Private Sub btnlook_Click(sender As System.Object, e As System.EventArgs) Handles Btnlookmx.Click
        lookmx()
    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        lookmx()
    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Forwards to CLass_Dgv, which holds the table bound in Find_sp.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub


    Private Sub btndispgys_Click(sender As System.Object, e As System.EventArgs) Handles btndispgys.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Answering No exits through Finally, which resets the cursor.
            If MessageBox.Show("此操作会在表格的【供应商】列显示与商品发生过采购业务的【供应商名称与价格】,您确认要继续吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Dim my_class_sp As New Class_SP
            ' Every grid row, including the total row, is looked up by its bkid text.
            For Each myrow As DataGridViewRow In DGV.Rows
                myrow.Cells("供应商").Value = my_class_sp.Get_SpJh_ALLGys_Mc_Jhj_Text(OC_DbFiledVal_Ret_StrVal(myrow.Cells("bkid").Value))
            Next
        Catch ex As Exception
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, vbCritical)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btncreat_cgth_Click(sender As System.Object, e As System.EventArgs) Handles btncreat_cgth.Click
        Cread_Data()
    End Sub
    Private Sub Cread_Data()   '生成采购订单或退货通知单
        Dim sp_nums As String = "销售数量"
        Dim jhmxbs As Long()
        Dim jhmx_sls As Decimal()

        Dim func_select As Integer
        ' Yes takes all grid rows, No takes only the selected rows, and Cancel leaves.
        func_select = MsgBox("选择的商品:" & vbCrLf & "是(Yes):所有商品" & vbCrLf & "否(No ):选中的商品" & vbCrLf & "取消(Cancel):返回", MsgBoxStyle.YesNoCancel)

        If func_select = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        jhmxbs = Nothing
        jhmx_sls = Nothing
        ' -1 means nothing has been collected; it ends as the last filled index, so two qualifying
        ' rows leave it at 1 with two elements in each array.
        Dim jh_sls As Integer = -1

        For Each myrow As DataGridViewRow In DGV.Rows
            If (func_select = MsgBoxResult.Yes) Or (func_select = MsgBoxResult.No And myrow.Selected) Then
                ' Rows whose bkid converts to 0 are skipped.
                If OC_DbFiledVal_Ret_IntegetVal(myrow.Cells("bkid").Value) <> 0 Then
                    jh_sls = jh_sls + 1
                    ' Both arrays grow together, so an id and its quantity always share an index.
                    ReDim Preserve jhmxbs(0 To jh_sls), jhmx_sls(0 To jh_sls)
                    jhmxbs(jh_sls) = myrow.Cells("bkid").Value
                    jhmx_sls(jh_sls) = OC_DbFiledVal_Ret_DecimalVal(myrow.Cells(sp_nums).Value)
                End If
            End If
        Next
        If jh_sls = -1 Then
            MessageBox.Show("没有商品需要生成单据！")
            Exit Sub
        End If
        ' The product ids and their sales quantities are passed in matching order.
        Creat_New_Windows_jh_bh(jhmxbs, jhmx_sls, "")
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only the right button opens the grid's context handling, at the current screen mouse
            ' position.
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub

End Class
