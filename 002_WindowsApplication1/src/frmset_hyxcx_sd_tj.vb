' Builds a per-class summary of the goods ordered against one 书单, chosen by the djbh passed to the
' constructor. find first reads the 书单 header through SD_read. It then queries 微商城_订单总表 using
' filters taken from the form's checkboxes and combo boxes, and for each matching order reads that
' order's lines from 微商城_订单明细表 joined to bookinfo. Quantities are summed in memory twice: per 学生班级
' in bjxx and across all classes in spxx, with lines merged by bkid in both. Option Compare Text
' makes every = string comparison in this file case-insensitive, including the class match used
' for grouping.
Option Compare Text

Public Class frmset_hyxcx_sd_tj
    ''' <summary>
    ''' Set only by the constructor; find uses it both for SD_read and as the 书单单据编号 filter.
    ''' </summary>
    Dim djbh As String = ""
    Dim Class_Dgv As New Class_SQLRD_DT_DGV ''dgv操作类
    Dim DT As New DataTable 'DGV表
    ''' <summary>
    ''' Filled by SD_read inside find; only element 0 is read, for the two header labels.
    ''' </summary>
    Dim SD() As HY_wxxcx.mdl_wxxcx_hy_para._Sd
    Public Sub New(ByVal _djbh As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        djbh = _djbh
    End Sub

    ''' <summary>
    ''' Loads the filter controls once the form is shown; nothing is queried until btnfind is
    ''' clicked.
    ''' </summary>
    Private Sub frmset_hyxcx_sd_psb_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        clear_val()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim frmDgvMenu1 As frmDgvMenu
        ' Opens the grid menu as a modal dialog at the cursor and disposes it once it closes.
        frmDgvMenu1 = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        frmDgvMenu1.Left = MousePosition.X
        frmDgvMenu1.Top = MousePosition.Y
        frmDgvMenu1.ShowDialog()
        frmDgvMenu1.Dispose()
    End Sub
    ''' <summary>
    ''' Resets the filters to their "no condition" state: empty combo text and an unchecked chkrq
    ''' each add no clause in find. The date pickers get a default range from the two 公共子程序 helpers,
    ''' which only matters once chkrq is checked.
    ''' </summary>
    Private Sub clear_val()
        HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生年级", cmbsd_xsnj)
        HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生班级", cmbsd_xsbj)
        HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("微商城_订单总表", "学生姓名", cmbsd_xsxm)

        cmbpsmode.Items.Clear()
        cmbpsmode.Items.Add("配送")
        cmbpsmode.Items.Add("自提")
        cmbpsmode.Items.Add("快递")
        cmbpsmode.Text = ""

        ' Only 已锁单 and 未锁单 are tested in find, so 全部 or an empty text leaves 锁单 unfiltered.
        cmblock.Items.Add("全部")
        cmblock.Items.Add("已锁单")
        cmblock.Items.Add("未锁单")
        cmblock.Text = ""

        chkrq.Checked = False
        DTPrq1.Value = MyProg.Mdl_公共子程序.Get_Up7day_DateAndTime000000
        DTPrq2.Value = MyProg.Mdl_公共子程序.Get_CurToday_DateAndTime235959
    End Sub
    ''' <summary>
    ''' Called at the start of every search, so the previous results are dropped and Class_Dgv is
    ''' rebound to the new empty DT. The column names here must match those that find writes.
    ''' </summary>
    Private Sub dt_init()
        DT = New DataTable
        DT.Columns.Add("序号", GetType(System.Int32))
        DT.Columns.Add("班级", GetType(System.String))
        DT.Columns.Add("商品种类", GetType(System.Int32))
        DT.Columns.Add("商品数量", GetType(System.Int32))
        DT.Columns.Add("商品信息", GetType(System.String))
        ''参数设置
        Class_Dgv.T_Add_NO = True ''增加序号列
        Class_Dgv.T_Dgv = DGV
        Class_Dgv.T_Dt = DT
        Class_Dgv.T_RowHeadersVisible = True
        Class_Dgv.T_SQLreader = Nothing
        Class_Dgv.T_Sumcol_hjcols = {}
        Class_Dgv.T_Sumcol_Text = ""
        ' The same form-and-grid name key is passed to frmprndgv when printing.
        Class_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        Class_Dgv.OC_Dt_To_Dgv()
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
    ''' <summary>
    ''' One product, identified by bkid, with its summed quantity in sl.
    ''' </summary>
    Structure stu_spxx
        Dim bkid As Int64
        Dim spmc As String
        Dim dw As String
        Dim sl As Int64
    End Structure
    ''' <summary>
    ''' spnum is the upper index of spxx, not its count, so a class with one product has spnum 0.
    ''' </summary>
    Structure stu_bj
        Dim bj As String
        Dim spnum As Integer
        Dim spxx() As stu_spxx
    End Structure
    Private Sub find()
        ' -1 marks an empty list; a For 0 To -1 loop runs zero times, so the Nothing arrays are
        ' never indexed before the first ReDim.
        Dim bjnum As Integer = -1
        Dim bjxx() As stu_bj = Nothing
        Dim spnum As Integer = -1
        Dim spxx() As stu_spxx = Nothing
        Dim dr As DataRow
        Dim sqlstr As String
        Dim dr1, dr2 As System.Data.OleDb.OleDbDataReader
        dt_init()
        lbsd_djbh.Text = djbh
        lbsd_mc.Text = ""
        lbsd_xx.Text = ""
        Dim sdcs As Integer

        '-11读取单据参数
        sdcs = -1
        ' A return of -1 means no 书单 was found; every later step relies on SD(0) existing.
        sdcs = HY_wxxcx.mdl_wxxcx_hy_para.SD_read(djbh, SD, True)
        If sdcs = -1 Then
            MessageBox.Show("书单不存在!")
            Exit Sub
        End If
        lbsd_djbh.Text = djbh
        lbsd_mc.Text = SD(0).sdmc
        lbsd_xx.Text = SD(0).xx

        sqlstr = ""
        dr1 = Nothing
        dr2 = Nothing
        Try
            ' Each user-supplied value has its single quotes doubled before it is concatenated,
            ' and all clauses are joined with and.
            sqlstr = "select * from 微商城_订单总表 where 书单单据编号='" & Replace(djbh, "'", "''") & "'"
            Dim str_jdlist As String = ""
            ' Each checked box adds ",'caption'". Trim then strips the outer commas, so two
            ' checked boxes give "'A','B'". With none checked, no 进度 clause is added and every
            ' state is included.
            If chkalready_cancel.Checked = True Then str_jdlist = str_jdlist & ",'" & chkalready_cancel.Text & "'"
            If chkalready_end.Checked = True Then str_jdlist = str_jdlist & ",'" & chkalready_end.Text & "'"
            If chkalready_exit.Checked = True Then str_jdlist = str_jdlist & ",'" & chkalready_exit.Text & "'"
            If chkalready_rec.Checked = True Then str_jdlist = str_jdlist & ",'" & chkalready_rec.Text & "'"
            If chksqqx.Checked = True Then str_jdlist = str_jdlist & ",'" & chksqqx.Text & "'"
            If chksqth.Checked = True Then str_jdlist = str_jdlist & ",'" & chksqth.Text & "'"
            If chkwait_pay.Checked = True Then str_jdlist = str_jdlist & ",'" & chkwait_pay.Text & "'"
            If chkwait_rec.Checked = True Then str_jdlist = str_jdlist & ",'" & chkwait_rec.Text & "'"
            If chkwait_send.Checked = True Then str_jdlist = str_jdlist & ",'" & chkwait_send.Text & "'"
            If chkwait_th.Checked = True Then str_jdlist = str_jdlist & ",'" & chkwait_th.Text & "'"
            str_jdlist = str_jdlist.Trim(",")
            If str_jdlist <> "" Then sqlstr = sqlstr & " and 进度 in (" & str_jdlist & ")"
            If cmbwsc_djbh.Text <> "" Then sqlstr = sqlstr & " and 单据编号 = '" & Replace(cmbwsc_djbh.Text, "'", "''") & "'"
            If cmbsd_xsnj.Text <> "" Then sqlstr = sqlstr & " and 学生年级 = '" & Replace(cmbsd_xsnj.Text, "'", "''") & "'"
            If cmbsd_xsbj.Text <> "" Then sqlstr = sqlstr & " and 学生班级 = '" & Replace(cmbsd_xsbj.Text, "'", "''") & "'"
            ' The name is matched as a substring with like; the other combo filters need exact
            ' equality.
            If cmbsd_xsxm.Text <> "" Then sqlstr = sqlstr & " and 学生姓名 like  '%" & Replace(cmbsd_xsxm.Text, "'", "''") & "%'"
            If cmbsd_xsdh.Text <> "" Then sqlstr = sqlstr & " and 学生电话 = '" & Replace(cmbsd_xsdh.Text, "'", "''") & "'"
            If cmbpsmode.Text <> "" Then sqlstr = sqlstr & " and 配送方式 = '" & Replace(cmbpsmode.Text, "'", "''") & "'"
            If cmblock.Text = "已锁单" Then sqlstr = sqlstr & " and [锁单] = 1"
            If cmblock.Text = "未锁单" Then sqlstr = sqlstr & " and [锁单] = 0"
            If chkrq.Checked = True Then
                sqlstr = sqlstr & " and [下单时间] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
            End If

            ' Sorting by 学生班级 fixes the order in which classes first enter bjxx, and therefore the
            ' order of the grid rows.
            sqlstr = sqlstr & " order by 学生班级"
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(sqlstr, dr1)
            ' With no matching orders the user is told and the method exits; Finally still closes
            ' the reader and the prompt.
            If dr1.HasRows = False Then
                Me.Cursor = Cursors.Default
                Prompt_Proc_Close()
                MessageBox.Show("书单没有订货记录!")
                Exit Sub
            End If
            While dr1.Read = True
                Dim hy_djbh As String = dr1("单据编号")
                Dim sptxt As String = ""

                ' dr2 is opened once per order and closed before the next dr1.Read, so only one
                ' detail reader is open at a time.
                sqlstr = "select mx.bkid,mx.数量,sp.品名,sp.单位 from  微商城_订单明细表 as mx left join bookinfo as sp on mx.bkid=sp.bkid where 单据编号='" & Replace(hy_djbh, "'", "''") & "' order by mx.id"
                CNmain.RunSql(sqlstr, dr2)
                While dr2.Read = True
                    Dim bkid As Int64 = dr2("bkid")
                    Dim bkmc As String = dr2("品名")
                    Dim dw As String = dr2("单位")
                    Dim sl As Decimal = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dr2("数量"))
                    Dim flg_isexist_bj As Boolean = False '是否存在此班级
                    ' Linear search over the known classes. Example: two orders from class A, each
                    ' with bkid 5, at quantities 2 and 3, leave one entry with sl 5.
                    For t1 As Integer = 0 To bjnum
                        If bjxx(t1).bj = dr1("学生班级") Then '存在此班级
                            flg_isexist_bj = True '班级存在
                            Dim flg_bj_issp As Boolean = False '班级已存在此商品
                            For t2 As Integer = 0 To bjxx(t1).spnum
                                If bjxx(t1).spxx(t2).bkid = bkid Then '班级已存在此商品
                                    flg_bj_issp = True
                                    bjxx(t1).spxx(t2).sl = bjxx(t1).spxx(t2).sl + sl
                                End If
                            Next
                            ' A product not yet seen in this class is appended by raising spnum
                            ' and growing spxx to that new upper bound.
                            If flg_bj_issp = False Then
                                bjxx(t1).spnum = bjxx(t1).spnum + 1
                                ReDim Preserve bjxx(t1).spxx(bjxx(t1).spnum)
                                bjxx(t1).spxx(bjxx(t1).spnum).bkid = bkid
                                bjxx(t1).spxx(bjxx(t1).spnum).spmc = bkmc
                                bjxx(t1).spxx(bjxx(t1).spnum).dw = dw
                                bjxx(t1).spxx(bjxx(t1).spnum).sl = sl
                            End If
                        End If
                    Next
                    ' A new class starts with spnum 0 and a one-element spxx holding the current
                    ' line.
                    If flg_isexist_bj = False Then '不存在此班级，增加班级信息
                        bjnum = bjnum + 1
                        ReDim Preserve bjxx(bjnum)
                        bjxx(bjnum).bj = dr1("学生班级")
                        bjxx(bjnum).spnum = 0
                        ReDim Preserve bjxx(bjnum).spxx(bjxx(bjnum).spnum)
                        bjxx(bjnum).spxx(bjxx(bjnum).spnum).bkid = bkid
                        bjxx(bjnum).spxx(bjxx(bjnum).spnum).spmc = bkmc
                        bjxx(bjnum).spxx(bjxx(bjnum).spnum).dw = dw
                        bjxx(bjnum).spxx(bjxx(bjnum).spnum).sl = sl
                    End If
                    Dim flg_spissp As Boolean
                    flg_spissp = False
                    ' Totals across all classes are merged by bkid alone, regardless of class.
                    For t1 As Integer = 0 To spnum
                        If spxx(t1).bkid = bkid Then
                            flg_spissp = True
                            spxx(t1).sl = spxx(t1).sl + sl
                        End If
                    Next
                    If flg_spissp = False Then
                        spnum = spnum + 1
                        ReDim Preserve spxx(spnum)
                        spxx(spnum).bkid = bkid
                        spxx(spnum).spmc = bkmc
                        spxx(spnum).dw = dw
                        spxx(spnum).sl = sl
                    End If
                End While
                dr2.Close()
            End While
            ' One row per class in first-seen order; 序号 is the current row count plus one, giving
            ' 1, 2, 3.
            For t1 As Integer = 0 To bjnum
                Dim bjxinxi As String = ""
                dr = DT.NewRow
                dr("序号") = DT.Rows.Count + 1
                dr("班级") = bjxx(t1).bj
                Dim bjsl As Integer = 0
                For t2 As Integer = 0 To bjxx(t1).spnum
                    bjsl = bjsl + bjxx(t1).spxx(t2).sl
                    ' Builds 商品信息 as name（quantity） entries separated by commas; the trailing
                    ' comma is trimmed afterwards.
                    bjxinxi = bjxinxi & bjxx(t1).spxx(t2).spmc & "（" & bjxx(t1).spxx(t2).sl & "）,"
                Next
                bjxinxi = bjxinxi.Trim(",")
                ' Number of distinct bkid values in the class, which is the upper index plus one.
                dr("商品种类") = bjxx(t1).spnum + 1
                dr("商品数量") = bjsl
                dr("商品信息") = bjxinxi
                DT.Rows.Add(dr)
            Next
            Dim spxinxi As String = ""
            Dim spsl As Integer = 0
            For t1 As Integer = 0 To spnum
                spxinxi = spxinxi & spxx(t1).spmc & "（" & spxx(t1).sl & "）,"
                spsl = spsl + spxx(t1).sl
            Next
            spxinxi = spxinxi.Trim(",")
            ' The 合计 row is always added. If the orders matched but had no detail lines, it is the
            ' only row, with 商品种类 0 and empty 商品信息.
            dr = DT.NewRow
            dr("序号") = DT.Rows.Count + 1
            dr("班级") = "合计"
            dr("商品种类") = spnum + 1
            dr("商品数量") = spsl
            dr("商品信息") = spxinxi
            DT.Rows.Add(dr)
            DGV.DataSource = DT
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If dr2 IsNot Nothing AndAlso Not dr2.IsClosed Then dr2.Close()
            If dr1 IsNot Nothing AndAlso Not dr1.IsClosed Then dr1.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub BtnPrnSpbq_Click(sender As Object, e As EventArgs) Handles BtnPrnSpbq.Click
        ' Prints the grid as it stands, using the 书单 name and info labels filled by the last find.
        Dim frmprndgv1 As New frmprndgv(DGV, Me.Name & "." & DGV.Name, lbsd_mc.Text, lbsd_xx.Text)
        If frmprndgv1 Is Nothing OrElse frmprndgv1.IsDisposed = True Then Exit Sub
        frmprndgv1.ShowDialog()
        frmprndgv1.Dispose()
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnfind_Click(sender As Object, e As EventArgs) Handles btnfind.Click
        find()
    End Sub
End Class
