' Lists book lists (书单) and acts on the selected one. The constructor checks permissions. Load
' fills the name combo and the date pickers, and Shown builds an empty grid. Find reads every
' record through SD_read, filters it in memory by the optional start and end date ranges and a
' name substring, and binds the rows to DGV. The add, change, delete, QR-code, distribution,
' statistics and settings buttons identify a record by the grid's hidden-purpose 单据编号 column; add,
' change and delete reload the list afterwards.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Public Class frmset_hyxcx_sd_list
    ''' <summary>
    ''' Backing table for DGV. dgv_init replaces it with a fresh instance on every reload, so rows
    ''' from an earlier search are discarded rather than appended to.
    ''' </summary>
    Dim DT As New DataTable
    ''' <summary>
    ''' Grid helper that is kept for the form's lifetime; dgv_init reassigns all of its properties
    ''' before each OC_Dt_To_Dgv call.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Sub New()
        InitializeComponent()

        '如果没有权限，窗体立即关闭
        If Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", False, "") = False Then
            ' Reached only when the 系统设置 check fails; the form closes only if this second
            ' permission check also fails.
            If Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then
                Me.Close() : Exit Sub
            End If
        End If
        '------------------------------------------------------------
        '相关权限判断。
    End Sub

    ''' <summary>
    ''' Both filter ranges get the same default values, and the combo offers existing 书单名称 values
    ''' read from 书单总表.
    ''' </summary>
    Private Sub frmset_hyxcx_msgcent_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        HY_wxxcx.mdl_msgcent.ret_db_val_arr_and_fill_cmb("书单总表", "书单名称", cmbsd_sdmc)

        DTPrq1.Value = Get_Up7day_DateAndTime000000()
        DTPrq2.Value = Get_CurToday_DateAndTime235959()

        dtpend1.Value = Get_Up7day_DateAndTime000000()
        dtpend2.Value = Get_CurToday_DateAndTime235959()
    End Sub

    Private Sub frmset_hyxcx_sd_list_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Builds the column layout before any search, so the grid shows headers while still empty.
        dgv_init()
    End Sub
    Private Sub dgv_init()
        '初始化表格
        DT = New DataTable
        ' These column names are read back by name in insert_row and in the button handlers, so
        ' renaming one here breaks those lookups.
        DT.Columns.Add("书单名称", GetType(String))
        DT.Columns.Add("配送方式", GetType(String))
        DT.Columns.Add("配送地址", GetType(String))
        DT.Columns.Add("配送电话", GetType(String))
        DT.Columns.Add("配送联系人", GetType(String))
        ' The only non-string column; it holds the yf value as Decimal.
        DT.Columns.Add("运费", GetType(Decimal))
        DT.Columns.Add("提货地址", GetType(String))
        DT.Columns.Add("提货电话", GetType(String))
        DT.Columns.Add("提货联系人", GetType(String))
        DT.Columns.Add("学校", GetType(String))
        DT.Columns.Add("年级", GetType(String))
        DT.Columns.Add("班级", GetType(String))
        ' Start and end times are stored as formatted text, so the grid sorts them as strings and
        ' the QR caption reuses this exact text.
        DT.Columns.Add("活动起始时间", GetType(String))
        DT.Columns.Add("活动终止时间", GetType(String))
        DT.Columns.Add("备注", GetType(String))
        ' Holds the record key that Chg, delete, QR, distribution and statistics pass to their
        ' targets.
        DT.Columns.Add("单据编号", GetType(String)) '最后给一列来记录系统编号
        '-----------------------------------------------------------
        '初始化表格



        CLass_Dgv.T_Dt = DT
        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()

    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        load_data()
    End Sub
    Private Sub load_data()
        dgv_init()
        Dim SDlist() As HY_wxxcx.mdl_wxxcx_hy_para._Sd = Nothing
        Dim num As Integer = 0
        ' SD_read fills SDlist through its ByRef argument; the empty filter string and False are
        ' passed unchanged, and the returned count is kept in num.
        num = HY_wxxcx.mdl_wxxcx_hy_para.SD_read("", SDlist, False)
        insert_row(SDlist)
    End Sub
    Private Sub insert_row(ByVal SDlist() As HY_wxxcx.mdl_wxxcx_hy_para._Sd)
        ' With no records the grid keeps the empty table that dgv_init just built.
        If IsNothing(SDlist) Then Exit Sub
        For m = 0 To SDlist.GetUpperBound(0)
            '起始日期
            If chkstart.Checked Then
                ' The range is inclusive at both ends. For example, with the range running from
                ' the 1st at 00:00:00 to the 7th at 23:59:59, a list starting on the 7th at 12:00
                ' is kept and one starting on the 8th at 00:00 is skipped.
                If SDlist(m).hd_start_rq < DTPrq1.Value Or SDlist(m).hd_start_rq > DTPrq2.Value Then
                    Continue For
                End If
            End If

            '终止日期
            If chkend.Checked Then
                If SDlist(m).hd_end_rq < dtpend1.Value Or SDlist(m).hd_end_rq > dtpend2.Value Then
                    Continue For
                End If
            End If

            '书单名称
            If cmbsd_sdmc.Text <> "" Then
                ' Substring match: typing 语文 keeps 三年级语文书单. String.IndexOf is culture-sensitive
                ' and case-sensitive; Option Compare Text does not apply to it.
                If SDlist(m).sdmc.IndexOf(cmbsd_sdmc.Text) < 0 Then
                    Continue For
                End If
            End If

            '增加数据行
            Dim dr As DataRow = DT.NewRow
            dr("书单名称") = SDlist(m).sdmc
            dr("配送方式") = SDlist(m).psmode
            dr("配送地址") = SDlist(m).psdz
            dr("配送电话") = SDlist(m).psdh
            dr("配送联系人") = SDlist(m).pslxr
            dr("运费") = SDlist(m).yf
            dr("提货地址") = SDlist(m).thdz
            dr("提货电话") = SDlist(m).thdh
            dr("提货联系人") = SDlist(m).thlxr
            dr("学校") = SDlist(m).xx
            dr("年级") = SDlist(m).nj
            dr("班级") = SDlist(m).bj
            dr("活动起始时间") = SDlist(m).hd_start_rq.ToString(OC_format_DateTime)
            dr("活动终止时间") = SDlist(m).hd_end_rq.ToString(OC_format_DateTime)
            dr("备注") = SDlist(m).bz
            dr("单据编号") = SDlist(m).djbh
            DT.Rows.Add(dr)
        Next

        ' Rebinding is needed because dgv_init created a new DT instance.
        DGV.DataSource = DT

    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        '打印处理事件：
        Dim Frmprndgv = New frmprndgv(DGV, Name & "." & DGV.Name, "书单列表", "")
        ' Skips a print form that has already closed or disposed itself during construction.
        If Frmprndgv Is Nothing OrElse Frmprndgv.IsDisposed Then Exit Sub '->处理失败！
        Frmprndgv.ShowDialog()
        Frmprndgv.Dispose()
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        '表格设置处理事件：
        Dim FrmCursor = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' Places the grid-settings menu at the cursor.
        FrmCursor.Left = MousePosition.X
        FrmCursor.Top = MousePosition.Y
        FrmCursor.ShowDialog()
        FrmCursor.Dispose()
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub DGV_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DGV.MouseDoubleClick
        Chg()
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right-clicks are handed to the shared grid context handler.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        Dim frm As New frmset_hyxcx_sd_info("")
        ' Reloads only when the edit form reports OK, so a cancelled add leaves the grid as it
        ' was.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            load_data()
        End If
    End Sub

    Private Sub btnchg_Click(sender As Object, e As EventArgs) Handles btnchg.Click
        Chg()
    End Sub

    Private Sub Chg()
        Dim selindex As Integer = -1
        ' When the grid has exactly one row, index 0 is used even if no row is current; otherwise
        ' a current row is required.
        If DGV.Rows.Count = 1 Then
            selindex = 0
        Else
            If DGV.CurrentRow Is Nothing Then
                MsgBox("请先在表格中选取一个书单！") : Exit Sub
            End If
            selindex = DGV.CurrentRow.Index
        End If

        Dim djbh As String = ""
        ' Only the key is passed on; the edit form loads the full record itself.
        djbh = OC_DbFiledVal_Ret_StrVal(DGV.Rows(selindex).Cells("单据编号").Value)

        Dim frm As New frmset_hyxcx_sd_info(djbh)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            load_data()
        End If

    End Sub

    Private Sub btncreat_ewm_Click(sender As Object, e As EventArgs) Handles btncreat_ewm.Click
        ' Unlike Chg, there is no single-row fallback here; with no current row the click does
        ' nothing.
        If DGV.CurrentRow Is Nothing Then Exit Sub

        Dim djbh, sdmc, hdstarttime, hdendtime As String
        djbh = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        sdmc = DGV.Rows(DGV.CurrentRow.Index).Cells("书单名称").Value.ToString
        hdstarttime = DGV.Rows(DGV.CurrentRow.Index).Cells("活动起始时间").Value.ToString
        hdendtime = DGV.Rows(DGV.CurrentRow.Index).Cells("活动终止时间").Value.ToString

        ' The caption combines the two formatted time strings, giving 限时下单时间：start - end.
        HY_wxxcx.mdl_wxxcx_hy_para.creatqrcode_sd(djbh, sdmc, "限时下单时间：" & hdstarttime & " - " & hdendtime)
    End Sub

    Private Sub btndel_Click(sender As Object, e As EventArgs) Handles btndel.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub

        Dim djbh, sdmc As String
        djbh = DGV.Rows(DGV.CurrentRow.Index).Cells("单据编号").Value.ToString
        sdmc = DGV.Rows(DGV.CurrentRow.Index).Cells("书单名称").Value.ToString

        ' Only an explicit No cancels the deletion.
        If MessageBox.Show("您确认要删除书单:" & sdmc & " 吗?", "删除", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Deletes by key, then reloads so the removed row disappears from the grid.
        HY_wxxcx.mdl_wxxcx_hy_para.SD_del(djbh)

        load_data()
    End Sub

    ''' <summary>
    ''' Uses the same row selection as Chg, but opens the distribution form non-modally and does not
    ''' reload the list.
    ''' </summary>
    Private Sub btnpsb_Click(sender As Object, e As EventArgs) Handles btnpsb.Click
        Dim selindex As Integer = -1
        If DGV.Rows.Count = 1 Then
            selindex = 0
        Else
            If DGV.CurrentRow Is Nothing Then
                MsgBox("请先在表格中选取一个书单！") : Exit Sub
            End If
            selindex = DGV.CurrentRow.Index
        End If

        Dim djbh As String = ""
        djbh = OC_DbFiledVal_Ret_StrVal(DGV.Rows(selindex).Cells("单据编号").Value)

        Dim frm As New frmset_hyxcx_sd_psb(djbh)
        frm.Show()
    End Sub

 
    Private Sub btnsd_disptext_set_Click(sender As Object, e As EventArgs) Handles btnsd_disptext_set.Click

        ' Opens the settings form modally; its result is ignored and the list is not reloaded.
        Dim frm As New frmset_hyxcx_sd_set()
        frm.ShowDialog()

    End Sub

    Private Sub btntj_Click(sender As Object, e As EventArgs) Handles btntj.Click
        Dim selindex As Integer = -1
        If DGV.Rows.Count = 1 Then
            selindex = 0
        Else
            If DGV.CurrentRow Is Nothing Then
                MsgBox("请先在表格中选取一个书单！") : Exit Sub
            End If
            selindex = DGV.CurrentRow.Index
        End If

        Dim djbh As String = ""
        djbh = OC_DbFiledVal_Ret_StrVal(DGV.Rows(selindex).Cells("单据编号").Value)

        ' Opens the statistics form non-modally for the selected key, so several can be open at
        ' once.
        Dim frm As New frmset_hyxcx_sd_tj(djbh)
        frm.Show()
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        ' Opens the help topic for book-list management.
        Show_Help("书单管理")
    End Sub
End Class
