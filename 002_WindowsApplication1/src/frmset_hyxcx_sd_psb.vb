' Lists the online-shop orders that belong to one book-list document number and shows them in the
' grid with a totals row. The constructor stores that number, the Shown handler fills the filter
' controls, and the find button runs find. find first rebuilds the DataTable through dt_init,
' checks that the book list exists, then builds one SQL query from the filter controls. For each
' order row it reads the order's detail lines, and it adds up quantities per bkid across all
' orders for the final "本单统计" row. Option Compare Text makes the = string tests, such as the
' cmblock.Text checks, ignore case.
Option Compare Text

Public Class frmset_hyxcx_sd_psb
    ''' <summary>
    ''' Book-list document number passed to the constructor; find uses it both to read the book list
    ''' and as the fixed 书单单据编号 filter.
    ''' </summary>
    Private djbh As String = ""
    
    Private Class_Dgv As New Class_SQLRD_DT_DGV
    Private DT As New DataTable
    ''' <summary>
    ''' Filled by SD_read through its by-reference argument; find reads only element 0.
    ''' </summary>
    Private SD() As HY_wxxcx.mdl_wxxcx_hy_para._Sd
    Sub New(ByVal _djbh As String)
        InitializeComponent()
        djbh = _djbh

    End Sub


    Private Sub frmset_hyxcx_sd_psb_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call clear_val()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim f As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)   '保存表头，就是完全自由操作
        f.Left = Control.MousePosition.X
        f.Top = Control.MousePosition.Y
        f.ShowDialog()
        f.Dispose()
    End Sub
    
    ''' <summary>
    ''' Fills the grade, class and name combos from the named columns of 微商城_订单总表 and resets the
    ''' other filters. The date range defaults to seven days back at 00:00:00 through today at
    ''' 23:59:59, and the date filter stays off until chkrq is ticked.
    ''' </summary>
    Private Sub clear_val()
        Call HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生年级", cmbsd_xsnj)
        Call HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生班级", cmbsd_xsbj)
        Call HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生姓名", cmbsd_xsxm)

        cmbpsmode.Items.Clear()
        cmbpsmode.Items.Add("配送")
        cmbpsmode.Items.Add("自提")
        cmbpsmode.Items.Add("快递")
        cmbpsmode.Text = ""

        cmblock.Items.Add("全部")
        cmblock.Items.Add("已锁单")
        cmblock.Items.Add("未锁单")
        cmblock.Text = ""

        chkrq.Checked = False
        DTPrq1.Value = MyProg.Mdl_公共子程序.Get_Up7day_DateAndTime000000()
        DTPrq2.Value = MyProg.Mdl_公共子程序.Get_CurToday_DateAndTime235959()

    End Sub

    ''' <summary>
    ''' Builds a new DataTable with the grid's columns on every search and binds it through
    ''' Class_Dgv, so earlier results are dropped. T_table_Name uses the same "form.grid" key that
    ''' the print button passes to frmprndgv.
    ''' </summary>
    Private Sub dt_init()
        DT = New DataTable
        DT.Columns.Add("序号", GetType(Int32))
        DT.Columns.Add("订单号", GetType(String))
        DT.Columns.Add("用户信息", GetType(String))
        DT.Columns.Add("商品信息", GetType(String))
        DT.Columns.Add("订单状态", GetType(String))
        DT.Columns.Add("下单时间", GetType(String))
        DT.Columns.Add("发货方式", GetType(String))
        DT.Columns.Add("学生姓名", GetType(String))
        DT.Columns.Add("电话", GetType(String))
        DT.Columns.Add("年级", GetType(String))
        DT.Columns.Add("班级", GetType(String))
        DT.Columns.Add("实际支付", GetType(String))
        DT.Columns.Add("锁单", GetType(String))
        DT.Columns.Add("支付方式", GetType(String))
        DT.Columns.Add("快递地址", GetType(String))
        DT.Columns.Add("快递电话", GetType(String))
        DT.Columns.Add("快递联系人", GetType(String))

        With Class_Dgv
            .T_Add_NO = True
            .T_Dgv = DGV
            .T_Dt = DT
            .T_RowHeadersVisible = True
            .T_SQLreader = Nothing
            .T_Sumcol_hjcols = {}
            .T_Sumcol_Text = ""
            .T_table_Name = Name & "." & DGV.Name
            .OC_Dt_To_Dgv()
        End With
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-click handling is delegated to the shared grid routine.
            Call WindowsApplication1.MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub
    ''' <summary>
    ''' Runs the whole search: check the book list, query the orders, fill one row per order, then
    ''' append a per-book totals row and bind the table.
    ''' </summary>
    Private Sub find()
        Call dt_init()

        lbsd_djbh.Text = djbh
        lbsd_mc.Text = ""
        lbsd_xx.Text = ""

        Dim t_row As DataRow

        Dim ok As Integer = -1
        ' SD_read returns -1 when the book list is not found; in that case the grid stays empty
        ' after dt_init.
        ok = HY_wxxcx.mdl_wxxcx_hy_para.SD_read(djbh, SD, True)
        If ok = -1 Then
            MessageBox.Show("书单不存在!")
            Exit Sub
        End If
        lbsd_djbh.Text = djbh
        lbsd_mc.Text = SD(0).sdmc
        lbsd_xx.Text = SD(0).xx


        ' These parallel arrays share one index from 0 to bkcount_end and hold bkid, name, unit
        ' and summed quantity. bkcount_end = -1 means no book has been seen yet.
        Dim nlist() As Long = Nothing
        Dim bknarr() As String = Nothing
        Dim bkguigearr() As String = Nothing
        Dim bkcount() As Decimal = Nothing
        Dim bkcount_end As Integer = -1

        Dim t_str As String = ""

        Dim SDDRr As OleDb.OleDbDataReader = Nothing
        Dim dg_read As OleDb.OleDbDataReader = Nothing


        Try
            ' Every typed value is put into the SQL with single quotes doubled so that it stays
            ' inside its literal.
            t_str = "select * from 微商城_订单总表 where 书单单据编号='" & djbh.Replace("'", "''") & "'"
            Dim sql_jd As String = ""
            ' Each ticked progress box adds its caption as one quoted 进度 value. Each value starts
            ' with a comma, and the leading comma is trimmed away afterwards. Example: two ticked
            ' boxes give ",'a','b'", which becomes "'a','b'" inside "in (...)". With no box ticked
            ' there is no progress filter at all.
            If chkalready_cancel.Checked Then
                sql_jd = sql_jd & ",'" & chkalready_cancel.Text & "'"
            End If
            If chkalready_end.Checked Then
                sql_jd = sql_jd & ",'" & chkalready_end.Text & "'"
            End If
            If chkalready_exit.Checked Then
                sql_jd = sql_jd & ",'" & chkalready_exit.Text & "'"
            End If
            If chkalready_rec.Checked Then
                sql_jd = sql_jd & ",'" & chkalready_rec.Text & "'"
            End If
            If chksqqx.Checked Then
                sql_jd = sql_jd & ",'" & chksqqx.Text & "'"
            End If
            If chksqth.Checked Then
                sql_jd = sql_jd & ",'" & chksqth.Text & "'"
            End If
            If chkwait_pay.Checked Then
                sql_jd = sql_jd & ",'" & chkwait_pay.Text & "'"
            End If
            If chkwait_rec.Checked Then
                sql_jd = sql_jd & ",'" & chkwait_rec.Text & "'"
            End If
            If chkwait_send.Checked Then
                sql_jd = sql_jd & ",'" & chkwait_send.Text & "'"
            End If

            If chkwait_th.Checked Then
                sql_jd = sql_jd & ",'" & chkwait_th.Text & "'"
            End If
            sql_jd = sql_jd.Trim(",")

            If Not (sql_jd = "") Then
                t_str = t_str & " and 进度 in (" & sql_jd & ")"
            End If

            If Not (cmbwsc_djbh.Text = "") Then
                t_str = t_str & " and 单据编号 = '" & cmbwsc_djbh.Text.Replace("'", "''") & "'"
            End If

            If Not cmbsd_xsnj.Text = "" Then
                t_str = t_str & " and 学生年级 = '" & cmbsd_xsnj.Text.Replace("'", "''") & "'"
            End If

            If Not cmbsd_xsbj.Text = "" Then
                t_str = t_str & " and 学生班级 = '" & cmbsd_xsbj.Text.Replace("'", "''") & "'"
            End If
            If Not cmbsd_xsxm.Text = "" Then
                ' The student name is a substring match, while grade, class, phone and delivery
                ' mode must match exactly.
                t_str = t_str & " and 学生姓名 like  '%" & cmbsd_xsxm.Text.Replace("'", "''") & "%'"
            End If
            If Not cmbsd_xsdh.Text = "" Then
                t_str = t_str & " and 学生电话 = '" & cmbsd_xsdh.Text.Replace("'", "''") & "'"
            End If
            If Not cmbpsmode.Text = "" Then
                t_str = t_str & " and 配送方式 = '" & cmbpsmode.Text.Replace("'", "''") & "'"
            End If

            ' "全部" and an empty lock combo add no lock filter.
            If cmblock.Text = "已锁单" Then
                t_str = t_str & " and [锁单] = 1"
            End If
            If cmblock.Text = "未锁单" Then
                t_str = t_str & " and [锁单] = 0"
            End If


            If chkrq.Checked Then
                ' The date bounds are formatted with OC_format_DateTime and wrapped in the ###
                ' delimiters the query expects; between includes both ends.
                t_str = t_str & " and [下单时间] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            End If

            t_str = t_str & " order by 下单时间"

            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(t_str, SDDRr)

            ' Exit Sub here still passes through Finally, which closes the reader and the prompt.
            If Not SDDRr.HasRows Then
                Cursor = Cursors.Default
                Call Prompt_Proc_Close()
                MessageBox.Show("书单没有订货记录!")
                Exit Sub
            End If


            Dim dg_sl As String


            Dim djbh_mx As String
            Dim hygh As String
            Dim jd As String

            Dim xdtime As String
            Dim spinfo As String
            Dim psfs As String

            Dim xsnj As String
            Dim xsbj As String
            Dim xsxm As String
            Dim xsdh As String
            Dim shr As Decimal

            Dim shdz As String
            Dim shdh As String
            Dim shname As String

            Dim dgn As Integer

            Dim dj As Decimal
            Dim bknn As Long
            Dim bkname As String
            Dim bkgg As String

            Dim ok_exit As Boolean

            Do While SDDRr.Read()
                '从订单总表取出订单信息
                djbh_mx = SDDRr("单据编号")
                spinfo = ""
                '从订单明细表中导出本单的商品信息
                t_str = "select mx.bkid,mx.数量,sp.品名,sp.单位 from  微商城_订单明细表 as mx left join bookinfo as sp on mx.bkid=sp.bkid where 单据编号='" & djbh_mx.Replace("'", "''") & "' order by mx.id"
                CNmain.RunSql(t_str, dg_read)
                Do While dg_read.Read()
                    bknn = dg_read("bkid")
                    bkname = dg_read("品名")
                    bkgg = dg_read("单位")
                    ' dj holds the item quantity, converted from the database field to Decimal.
                    dj = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dg_read("数量"))

                    ' Each item adds " name qty unit,". Example: two lines give " A 2本, B 1本,",
                    ' and the trailing comma is trimmed later.
                    spinfo = spinfo & " " & bkname & " " & dj.ToString(OC_format_Num) & bkgg & ","


                    ' Linear search of the seen bkids. A repeat adds its quantity to the existing
                    ' slot; a new bkid grows all four arrays by one. Example: bkid 5 with quantity
                    ' 2 in one order and 3 in another gives one slot holding 5. The name and unit
                    ' from the first occurrence are kept.
                    ok_exit = False
                    If bkcount_end = -1 Then
                        ok_exit = True
                    Else
                        Dim count_repeat As Boolean
                        count_repeat = False
                        For dgn = 0 To bkcount_end
                            If nlist(dgn) = bknn Then
                                bkcount(dgn) = bkcount(dgn) + dj
                                count_repeat = True
                                Exit For
                            End If
                        Next
                        If count_repeat Then
                            ok_exit = False
                        Else
                            ok_exit = True
                        End If
                    End If

                    If ok_exit Then '原书单没有找到该款书
                        bkcount_end = bkcount_end + 1
                        ReDim Preserve nlist(bkcount_end)
                        nlist(bkcount_end) = bknn
                        ReDim Preserve bknarr(bkcount_end)
                        bknarr(bkcount_end) = bkname
                        ReDim Preserve bkguigearr(bkcount_end)
                        bkguigearr(bkcount_end) = bkgg
                        ReDim Preserve bkcount(bkcount_end)
                        bkcount(bkcount_end) = dj
                    End If
                Loop
                ' Closed before the outer loop reuses dg_read for the next order.
                dg_read.Close()
                spinfo = spinfo.Trim(",")


                hygh = SDDRr("会员卡号")
                jd = SDDRr("进度")
                xdtime = SDDRr("下单时间")
                psfs = SDDRr("配送方式")
                xsnj = SDDRr("学生年级")
                xsbj = SDDRr("学生班级")
                xsxm = SDDRr("学生姓名")
                xsdh = SDDRr("学生电话")
                shr = SDDRr("实收金额")


                shdz = SDDRr("收件地址")
                shdh = SDDRr("收件电话")
                shname = SDDRr("收件人")


                t_row = DT.NewRow
                ' The number is the row count before the add, so numbering starts at 1, in the
                ' 下单时间 order of the query.
                t_row("序号") = DT.Rows.Count + 1
                t_row("订单号") = djbh_mx
                t_row("用户信息") = hygh
                t_row("商品信息") = spinfo
                t_row("订单状态") = jd
                t_row("下单时间") = xdtime
                t_row("发货方式") = psfs
                t_row("学生姓名") = xsxm
                t_row("电话") = xsdh
                t_row("年级") = xsnj
                t_row("班级") = xsbj
                t_row("实际支付") = shr.ToString("0.00")
                ' The 锁单 field is shown as "是" only when it equals 1; any other value shows "否".
                If SDDRr("锁单") = 1 Then
                    t_row("锁单") = "是"
                Else
                    t_row("锁单") = "否"
                End If
                t_row("支付方式") = SDDRr("支付方式")
                t_row("快递地址") = shdz
                t_row("快递电话") = shdh
                t_row("快递联系人") = shname
                DT.Rows.Add(t_row)
            Loop

            ' Builds the summary text from the aggregated arrays in first-seen order. With no item
            ' lines, bkcount_end stays -1 and the text is empty.
            dg_sl = ""

            For dgn = 0 To bkcount_end
                dg_sl = dg_sl & " " & bknarr(dgn) & " " & bkcount(dgn).ToString(OC_format_Num) & bkguigearr(dgn) & ","
            Next
            dg_sl = dg_sl.Trim(",")


            ' The totals row takes the next number after the last order and leaves every other
            ' column blank.
            t_row = DT.NewRow
            t_row("序号") = DT.Rows.Count + 1
            t_row("订单号") = ""
            t_row("用户信息") = "本单统计"
            t_row("商品信息") = dg_sl
            t_row("订单状态") = ""
            t_row("下单时间") = ""
            t_row("发货方式") = ""
            t_row("学生姓名") = ""
            t_row("电话") = ""
            t_row("年级") = ""
            t_row("班级") = ""
            t_row("实际支付") = ""
            t_row("锁单") = ""
            t_row("支付方式") = ""
            t_row("快递地址") = ""
            t_row("快递电话") = ""
            t_row("快递联系人") = ""


            DT.Rows.Add(t_row)

            DGV.DataSource = DT
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Closes readers that an exception left open, then restores the cursor and closes the
            ' progress prompt.
            If dg_read IsNot Nothing AndAlso Not dg_read.IsClosed Then dg_read.Close()
            If SDDRr IsNot Nothing AndAlso Not SDDRr.IsClosed Then SDDRr.Close()
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub BtnPrnSpbq_Click(sender As Object, e As EventArgs) Handles BtnPrnSpbq.Click

        ' Passes the grid, its layout key and the book-list name and school labels to the print
        ' form as its title data.
        Dim fs As New frmprndgv(DGV, Name & "." & DGV.Name, lbsd_mc.Text, lbsd_xx.Text)


        If fs Is Nothing Then
            Exit Sub
        End If
        ' Printing is skipped if the print form has already been disposed by the time its
        ' constructor returns.
        If fs.IsDisposed Then
            Exit Sub
        End If

        fs.ShowDialog()
        fs.Dispose()

    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnfind_Click(sender As Object, e As EventArgs) Handles btnfind.Click
        Call find()
    End Sub
End Class
