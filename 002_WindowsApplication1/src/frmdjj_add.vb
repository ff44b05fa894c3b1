' Adds a batch of vouchers that share one set of details and differ only in a run of consecutive
' voucher numbers. Loading resets the inputs and fills two tick-box grids, one of product
' categories and one of store names, where "√" means included and "□" means excluded. Get_jhm_List
' expands the start number and count into jhm_List, which both the preview button and the add
' button consume. Adding sends each number through one reused Class_djj instance while a progress
' form runs. It then reports the numbers whose add failed, and the form closes with OK.
Option Compare Text

Public Class frmdjj_add
    ''' <summary>
    ''' Voucher numbers built from txtjhm and NUDAddNum; rebuilt on every preview or add, so it
    ''' always reflects the current inputs.
    ''' </summary>
    Private jhm_List() As String
    ''' <summary>
    ''' Grid that the shared select-all context menu acts on; each button sets it just before it
    ''' shows the menu.
    ''' </summary>
    Private curr_dgv As DataGridView = Nothing

    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Clear_Val()
    End Sub
    Private Sub Clear_Val()
        ' The wait cursor is restored in Finally, even if filling a grid throws.
        Me.Cursor = Cursors.WaitCursor
        Try
            txtmc.Text = ""
            txtjhm.Text = ""
            NUDAddNum.Value = 1
            NUDje.Value = 0
            DTPyxq_rq1.Value = Get_CurToday_DateAndTime000000()
            DTPyxq_rq2.Value = Get_CurToday_DateAndTime235959()
            ' cmbsyfs gets items but no selected text, so Add_hy_mult rejects the form until the
            ' user picks a usage mode; cmbzt, by contrast, defaults to its first item.
            cmbsyfs.Items.Clear()
            cmbsyfs.Items.Add("单次不找零")
            cmbsyfs.Items.Add("累计扣款")
            NUDzdxfje.Value = 0
            cmbzt.Items.Clear()
            cmbzt.Items.Add("正常")
            cmbzt.Items.Add("停用")
            cmbzt.Items.Add("已使用")
            cmbzt.Text = "正常"
            txthykh.Text = ""
            chkonlyhy.Checked = False
            OptAll.Checked = True


            ' Fill_All_Splb reads Optsplb to choose its source list, so it uses whichever option
            ' button is checked at load time.
            Fill_All_Splb()
            Fill_xf_All_storename()

        Catch ex As Exception
            MsgBox("清空失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If OC_Check_Ygqx("代金券_增加", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in any listed input moves focus to the next control in tab order, wrapping at
    ''' the end, instead of submitting the form.
    ''' </summary>
    Private Sub focusmove_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtjhm.KeyDown, txtjhm.KeyDown, txtmc.KeyDown, NUDje.KeyDown, NUDzdxfje.KeyDown, NUDAddNum.KeyDown, DTPyxq_rq2.KeyDown, DTPyxq_rq1.KeyDown, cmbzt.KeyDown, cmbsyfs.KeyDown, chkonlyhy.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnpre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpre.Click
        ' Previews the generated numbers by writing each one, with its 1-based position, into the
        ' same report that Add_hy_mult later uses for failures.
        If Get_jhm_List() = False Then
            Exit Sub
        End If

        InData_Err_Init()
        Dim i As Integer = 0
        For i = 0 To jhm_List.GetUpperBound(0)
            InData_Err_AddRec(jhm_List(i), i + 1)
        Next
        InData_Err_Disp_Report(jhm_List.GetUpperBound(0), "批量增加代金券-预览券号码列表")
    End Sub
    ''' <summary>
    ''' The first entry is the start number and each later entry is OC_Bh_Add_1 of the one before
    ''' it. For example, a count of 3 gives three entries, the start number followed by two
    ''' successive results. A count of 1 skips the loop and leaves only the start number.
    ''' </summary>
    Private Function Get_jhm_List() As Boolean
        Try
            If txtjhm.Text = "" Then
                MessageBox.Show("请先录入起始券号码！")
                Return False
            End If
            Dim i As Integer = 0
            Dim tmp As String
            tmp = txtjhm.Text
            ReDim jhm_List(0)
            jhm_List(0) = tmp
            For i = 2 To NUDAddNum.Value
                tmp = OC_Bh_Add_1(tmp)
                ' Getting back the original start number means the sequence has wrapped around, so
                ' generation is aborted rather than producing duplicate numbers.
                If tmp = txtjhm.Text Then
                    MessageBox.Show("生成券号码列表失败！")
                    Return False
                End If
                ' The array grows by one slot per generated number, which keeps its upper bound at
                ' count minus 1.
                ReDim Preserve jhm_List(i - 1)
                jhm_List(i - 1) = tmp
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("生成券号码列表失败！" + vbCrLf + ex.Message)
            Return False
        End Try
    End Function

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        If Add_hy_mult() = True Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Builds the list before validating the other fields, so an empty or non-advancing start
    ''' number is reported first. The function returns True once the loop has run, even if some adds
    ''' failed or the user stopped early, so the caller still closes the form with OK.
    ''' </summary>
    Private Function Add_hy_mult() As Boolean
        Dim classdjj As Class_djj = New Class_djj
        Dim f As frmproc_in
        If Get_jhm_List() = False Then
            Return False
        End If
        If txtmc.Text = "" Then
            MsgBox("券的名称不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If txtjhm.Text = "" Then
            MsgBox("券号码不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If cmbsyfs.Text = "" Then
            MsgBox("请选择一种券使用方式，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If cmbzt.Text = "" Then
            MsgBox("请选择一种券的当前状态，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        'txthykh可以为空，表示不限使用的会员卡号
        If NUDzdxfje.Value < 0 Then
            MsgBox("券最低消费要求金额不能小于0，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        If NUDje.Value <= 0 Then
            MsgBox("券金额要求大于0，操作失败！", MsgBoxStyle.Information)
            Return False
        End If
        ' The progress form is given the range 1 to the number count and is advanced once per
        ' voucher.
        f = New frmproc_in(1, jhm_List.GetUpperBound(0) + 1)
        f.Show(Me)

        InData_Err_Init()
        Dim i As Integer = 0
        For i = 0 To jhm_List.GetUpperBound(0)
            ' The stop flag is checked before each voucher, so stopping takes effect between adds,
            ' never in the middle of one.
            If f.Get_End_Flag Then
                Exit For
            End If
            f.Add_1()
            ' DoEvents keeps the progress form responsive, which is what lets a stop request be
            ' seen on the next pass.
            Application.DoEvents()
            With classdjj
                ' Every field of the shared Djj record is reassigned on each pass, so no value
                ' carries over from the previous voucher apart from those deliberately repeated.
                .Djj.Mc = txtmc.Text
                .Djj.Jhm = jhm_List(i)
                .Djj.Yxq_start = DTPyxq_rq1.Value.ToString(OC_format_DateTime)
                .Djj.Yxq_end = DTPyxq_rq2.Value.ToString(OC_format_DateTime)
                .Djj.Je = NUDje.Value
                .Djj.Syfs = cmbsyfs.Text
                .Djj.Zdxfje = NUDzdxfje.Value
                .Djj.Zt = cmbzt.Text
                .Djj.hykh = txthykh.Text
                .Djj.OnlyHyUse = chkonlyhy.Checked
                .Djj.Zjsyrq = ""
                .Djj.Djbh = ""
                .Djj.Add_rq = Now.ToString(OC_format_DateTime)
                .Djj.Add_gh = OC_Curr_Gh
                .Djj.SPLB = Creat_Splb_String()
                .Djj.Storename = Creat_xf_storename_String()
                .Djj.Creat_Ls_djbh = ""
                .Djj.Creat_Sou = "手工添加"
                ' A failed add is logged with its number and position, and the user chooses
                ' whether to go on with the rest.
                If .Djj_Add() = False Then
                    InData_Err_AddRec(jhm_List(i), i + 1)
                    If MessageBox.Show("您还要继续增加吗？", "选择", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
                        Exit For
                    End If
                End If
            End With
        Next
        If f.Visible Then
            f.Close()
        End If
        ' A loop that runs to completion leaves i one past the upper bound; clamping makes the
        ' report argument match the preview's. For example, with 3 numbers i ends at 3 and becomes
        ' 2.
        If i > jhm_List.GetUpperBound(0) Then
            i = jhm_List.GetUpperBound(0)
        End If
        InData_Err_Disp_Report(i, "批量增加代金券-增加结果")

        Return True
    End Function
    ''' <summary>
    ''' Produces a "::"-delimited string. With all products selected the result is "::所有商品::".
    ''' Otherwise it is a mode token followed by each ticked row, such as "::商品类别::A::B::". The
    ''' third mode token is used when neither OptAll nor Optsplb is checked.
    ''' </summary>
    Private Function Creat_Splb_String() As String
        Creat_Splb_String = "::"
        If OptAll.Checked Then
            Creat_Splb_String = Creat_Splb_String + "所有商品::"
        Else
            If Optsplb.Checked Then
                Creat_Splb_String = Creat_Splb_String + "商品类别::"
            Else
                Creat_Splb_String = Creat_Splb_String + "微商城类别::"
            End If
            For Each dr As DataGridViewRow In dgv.Rows
                If dr.Cells("参加").Value.ToString = "√" Then
                    Creat_Splb_String = Creat_Splb_String + dr.Cells("商品类别").Value.ToString + "::"
                End If
            Next

        End If
    End Function
    ''' <summary>
    ''' Rebuilds the category grid from scratch with every row unticked, so switching between the
    ''' two list sources discards earlier ticks.
    ''' </summary>
    Private Sub Fill_All_Splb()
        Dim OC_DT_To_DGV As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV
        Dim dtrow As DataRow
        Dim OC_DT_data As DataTable = New DataTable
        OC_DT_data.Columns.Add("参加", GetType(System.String))
        OC_DT_data.Columns.Add("商品类别", GetType(System.String))
        Dim i As Integer
        If Optsplb.Checked Then
            For i = 0 To SysVal_Splb_name.GetUpperBound(0)
                dtrow = OC_DT_data.NewRow()
                dtrow("参加") = "□"
                dtrow("商品类别") = SysVal_Splb_name(i)
                OC_DT_data.Rows.Add(dtrow)
            Next i
        Else
            For i = 0 To SysVal_Qtsx1_name.GetUpperBound(0)
                dtrow = OC_DT_data.NewRow()
                dtrow("参加") = "□"
                dtrow("商品类别") = SysVal_Qtsx1_name(i)
                OC_DT_data.Rows.Add(dtrow)
            Next i
        End If
        Try
            dgv.DataSource = Nothing
            With OC_DT_To_DGV
                .T_Add_NO = False
                .T_Dgv = dgv
                .T_Dt = OC_DT_data
                .T_RowHeadersVisible = False
                .T_SQLreader = Nothing
                .T_Sumcol_hjcols = {}
                .T_Sumcol_Text = ""
                .T_table_Name = Me.Name + "." + dgv.Name
                .OC_Dt_To_Dgv()
            End With
            ' Sorting is turned off on every column, presumably so that clicking a header cannot
            ' reorder the rows.
            For i = 0 To dgv.Columns.Count - 1
                dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a cell in the tick column toggles it between "□" and "√". Header clicks, which have
    ''' RowIndex -1, are ignored.
    ''' </summary>
    Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If dgv.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            ' Rows whose name starts with "【" cannot be toggled by clicking; the context-menu
            ' handlers below still set every row, including these.
            If dgv.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") Then
                Exit Sub
            End If
            If dgv.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                dgv.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgv.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    Private Sub btnsale_selectallsplb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsale_selectallsplb.Click, btnsale_selectallspwsclb.Click
        curr_dgv = dgv
        ContextMenuStrip_select.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub
    ''' <summary>
    ''' Uses the same "::" format as Creat_Splb_String, for example "::所有门店::" or
    ''' "::StoreA::StoreB::", but without a mode token.
    ''' </summary>
    Private Function Creat_xf_storename_String() As String
        Creat_xf_storename_String = "::"
        If optXFstorename_all.Checked Then
            Creat_xf_storename_String = Creat_xf_storename_String + "所有门店::"
        Else
            For Each dr As DataGridViewRow In dgvxfstorename.Rows
                If dr.Cells("参加").Value.ToString = "√" Then
                    Creat_xf_storename_String = Creat_xf_storename_String + dr.Cells("门店名称").Value.ToString + "::"
                End If
            Next

        End If
    End Function
    Private Sub Fill_xf_All_storename()
        Dim OC_DT_To_DGV As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV
        Dim dtrow As DataRow
        Dim OC_DT_data As DataTable = New DataTable
        OC_DT_data.Columns.Add("参加", GetType(System.String))
        OC_DT_data.Columns.Add("门店名称", GetType(System.String))
        Dim i As Integer
        For i = 0 To SysVal_Store_name.GetUpperBound(0)
            dtrow = OC_DT_data.NewRow()
            dtrow("参加") = "□"
            dtrow("门店名称") = SysVal_Store_name(i)
            OC_DT_data.Rows.Add(dtrow)
        Next i
        Try
            dgvxfstorename.DataSource = Nothing
            With OC_DT_To_DGV
                .T_Add_NO = False
                .T_Dgv = dgvxfstorename
                .T_Dt = OC_DT_data
                .T_RowHeadersVisible = False
                .T_SQLreader = Nothing
                .T_Sumcol_hjcols = {}
                .T_Sumcol_Text = ""
                .T_table_Name = Me.Name + "." + dgvxfstorename.Name
                .OC_Dt_To_Dgv()
            End With
            ' Store scope defaults to all stores after each refill, so ticks in the grid are
            ' ignored until the user switches option.
            optXFstorename_all.Checked = True
            For i = 0 To dgvxfstorename.Columns.Count - 1
                dgvxfstorename.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same toggling rule as dgv_CellClick, applied to the store grid.
    ''' </summary>
    Private Sub dgvxfstorename_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxfstorename.CellClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If dgvxfstorename.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            If dgvxfstorename.Rows(e.RowIndex).Cells("门店名称").Value.ToString.StartsWith("【") Then
                Exit Sub
            End If
            If dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgvxfstorename.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub

    Private Sub btnsale_selectallstorename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsale_selectallstorename.Click
        curr_dgv = dgvxfstorename
        ContextMenuStrip_select.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("代金券")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each of these three menu handlers writes to every row of curr_dgv, so curr_dgv must be set
    ''' before the menu opens.
    ''' </summary>
    Private Sub 选取所有行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        Dim i As Integer
        For i = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(i).Cells("参加").Value = "√"
        Next
    End Sub

    Private Sub 反向选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 反向选取ToolStripMenuItem.Click
        Dim i As Integer
        For i = 0 To curr_dgv.Rows.Count - 1
            ' Any value other than "□" counts as ticked and is flipped to "□".
            If curr_dgv.Rows(i).Cells("参加").Value = "□" Then
                curr_dgv.Rows(i).Cells("参加").Value = "√"
            Else
                curr_dgv.Rows(i).Cells("参加").Value = "□"
            End If
        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        Dim i As Integer
        For i = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(i).Cells("参加").Value = "□"
        Next
    End Sub

    Private Sub Optxfsplb_spwsclb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optxfsplb_spwsclb.CheckedChanged
        ' Only the option that becomes checked refills the grid, so a switch between the two
        ' options triggers a single rebuild instead of two.
        If Optxfsplb_spwsclb.Checked Then
            Fill_All_Splb()
            ' Exactly one of the two select-all buttons is visible, matching the list source; both
            ' lead to the same handler.
            btnsale_selectallsplb.Visible = False
            btnsale_selectallspwsclb.Visible = True
        End If
    End Sub

    Private Sub Optsplb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optsplb.CheckedChanged
        If Optsplb.Checked Then
            Fill_All_Splb()
            btnsale_selectallsplb.Visible = True
            btnsale_selectallspwsclb.Visible = False
        End If
    End Sub
End Class
