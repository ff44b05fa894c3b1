' Edits one settings record through a dialog. On Shown, the three one-column grids are bound to
' empty tables, the validity dates default to today, and load_info copies the record held in
' Wxxcx_hy_info_simp into the controls. Save runs write_val, which calls check_val and then copies
' the controls back into Wxxcx_hy_info_simp before Hy_Info_Save(False) is called; the form closes
' only when that returns True. Category lists travel as one string of names joined and bracketed
' by "::", built by Creat_hylb_String and Creat_Splb_String and split apart again in load_info.
' Option Compare Text makes every = and <> on strings here case-insensitive.
Option Compare Text
Imports System
Imports WindowsApplication1.MyProg

Public Class frmwxxcx_hy_enter

    ''' <summary>
    ''' Only the category modes need rows: when a category radio button is checked but its grid is
    ''' empty, it warns and returns False, while the all-items modes pass with empty grids.
    ''' </summary>
    Private Function check_val() As Object
        If opthylb.Checked Then
            If dgvhylb.Rows.Count = 0 Then
                MessageBox.Show("可登录的会员还没有选择!")
                Return False
            End If
        End If
        '------------------------------------
        If Optsplb.Checked Then
            If dgv.Rows.Count = 0 Then
                MessageBox.Show("指定【商品类别】还没有选取！")
                Return False
            End If
        End If
        '------------------------------------
        If Optwsclb.Checked Then
            If dgvqtsx.Rows.Count = 0 Then
                MessageBox.Show("指定【商品的微商城分类】还没有选取！")
                Return False
            End If

        End If
        '------------------------------------
        Return True
    End Function

    ''' <summary>
    ''' Nothing is saved unless write_val succeeds, and the form stays open when Hy_Info_Save(False)
    ''' returns False, so the user can change values and press save again.
    ''' </summary>
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        If write_val() = False Then
            Exit Sub
        End If
        If Hy_Info_Save(False) = True Then
            MessageBox.Show("保存成功!")
            Me.Close()
        Else

        End If
    End Sub
    '-------------------------------------------
    Private Function write_val() As Boolean
        ' Validation runs first, so a failed check leaves Wxxcx_hy_info_simp untouched; after
        ' that, any exception while copying fields, such as a grid cell whose value is Nothing, is
        ' reported and returns False, though fields assigned before the failure keep their new
        ' values.
        Try
            '-------------------------
            If check_val() = False Then
                Return False
            End If
            '-------------------------
            If opthy_all.Checked Then
                Wxxcx_hy_info_simp.hy_enter_all = "所有会员"
            Else
                Wxxcx_hy_info_simp.hy_enter_all = "会员类别"
            End If
            ' hy_enter_type is "" in all-members mode, and load_info ignores it whenever
            ' hy_enter_all reads 所有会员.
            Wxxcx_hy_info_simp.hy_enter_type = Creat_hylb_String()
            Wxxcx_hy_info_simp.Stop_Flag = chkStop_Flag.Checked
            ' Yxq_Flag is True whenever the "no" option is unchecked; both dates are written even
            ' when the flag is False, in the OC_format_DateTime layout that load_info reads back
            ' through OC_DbFiledVal_Ret_DateVal.
            Wxxcx_hy_info_simp.Yxq_Flag = IIf(optYxq_Flag_no.Checked = True, False, True)
            Wxxcx_hy_info_simp.yxq_start = dtpyxq_start.Value.ToString(OC_format_DateTime)
            Wxxcx_hy_info_simp.yxq_end = dtpyxq_end.Value.ToString(OC_format_DateTime)
            '----------------------------------------
            Wxxcx_hy_info_simp.hy_look_daynum = nudlookdaynum.Value
            Wxxcx_hy_info_simp.hy_look_xfjr_flag = chkhy_look_xfjr_flag.Checked
            Wxxcx_hy_info_simp.hy_look_yechgjr_flag = chkhy_look_yechgjr_flag.Checked
            Wxxcx_hy_info_simp.hy_look_jfchgjr_flag = chkhy_look_jfchgjr_flag.Checked
            '----------------------------------------
            Wxxcx_hy_info_simp.hy_look_sp_flag = chkhy_look_sp_flag.Checked
            Wxxcx_hy_info_simp.hy_look_lsj_flag = chkhy_look_lsj_flag.Checked
            ' If none of the three product radio buttons is checked, look_select_sptype keeps
            ' whatever value it already held.
            If Optall.Checked Then
                Wxxcx_hy_info_simp.look_select_sptype = "所有商品"
            End If
            If Optsplb.Checked Then
                Wxxcx_hy_info_simp.look_select_sptype = "商品类别"
            End If
            If Optwsclb.Checked Then
                Wxxcx_hy_info_simp.look_select_sptype = "微商城类别"
            End If
            Wxxcx_hy_info_simp.look_select_sp = Creat_Splb_String()
            '----------------------------------------
            Return True
        Catch EX As Exception
            MessageBox.Show("保存失败!" & vbCrLf & EX.Message)
            Return False
        End Try
    End Function
    '-------------------------------------------
    Private Function Creat_hylb_String() As String
        ' Returns "" in all-members mode; otherwise each row is appended followed by "::" after a
        ' leading "::", e.g. rows VIP and Gold give "::VIP::Gold::", and with neither member
        ' option checked the result is just "::".
        Dim ret_str As String
        Dim dgvr As DataGridViewRow
        If opthy_all.Checked Then
            Return ""
        End If
        ret_str = "::"
        If opthylb.Checked Then
            For Each dgvr In dgvhylb.Rows
                ret_str = ret_str & dgvr.Cells("会员类别").Value.ToString & "::"
            Next
        End If


        Return ret_str
    End Function
    '-------------------------------------------
    Private Function Creat_Splb_String() As String
        ' Same encoding for the product scope: "" for all products, otherwise "::" followed by
        ' each name from the grid of the checked mode, each ending in "::"; both grids would be
        ' appended if both modes were checked.
        Dim ret_str As String
        Dim dgvr As DataGridViewRow
        Dim dgvr1 As DataGridViewRow
        If Optall.Checked Then
            Return ""
        End If
        ret_str = "::"
        If Optsplb.Checked Then
            For Each dgvr In dgv.Rows
                ret_str = ret_str & dgvr.Cells("商品类别").Value.ToString & "::"
            Next
        End If
        If Optwsclb.Checked Then
            For Each dgvr1 In dgvqtsx.Rows
                ret_str = ret_str & dgvr1.Cells("微商城类别").Value.ToString & "::"
            Next
        End If

        Return ret_str
    End Function

    '--------------------------------------------------
    Private Sub Fill_All_Hylb()
        ' Binds dgvhylb to a fresh one-column DataTable through Class_SQLRD_DT_DGV, with no reader
        ' and no totals; load_info and btnhy_selectlb_Click later cast dgvhylb.DataSource back to
        ' a DataTable and use its 会员类别 column, so they rely on this binding.
        Dim [myclass] As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable
        dt.Columns.Add("会员类别", GetType(String))
        Try
            dgvhylb.DataSource = Nothing
            '-----------------------------------------
            [myclass].T_Add_NO = False
            [myclass].T_Dgv = dgvhylb
            [myclass].T_Dt = dt
            [myclass].T_RowHeadersVisible = False
            [myclass].T_SQLreader = Nothing
            [myclass].T_Sumcol_hjcols = New String() {}
            [myclass].T_Sumcol_Text = ""
            [myclass].T_table_Name = Me.Name & "." & dgvhylb.Name
            [myclass].OC_Dt_To_Dgv()
            '-----------------------------------------
            opthy_all.Checked = True
            dgvhylb.Columns(0).Width = 180
            '------------------------------

        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    '--------------------------------------------------
    Private Sub Fill_All_Splb()
        ' Same binding for the product-category grid dgv; it also makes all-products the default
        ' scope before load_info runs.
        Dim [myclass] As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable
        dt.Columns.Add("商品类别", GetType(String))
        Try
            dgv.DataSource = Nothing
            '-----------------------------------------
            [myclass].T_Add_NO = False
            [myclass].T_Dgv = dgv
            [myclass].T_Dt = dt
            [myclass].T_RowHeadersVisible = False
            [myclass].T_SQLreader = Nothing
            [myclass].T_Sumcol_hjcols = New String() {}
            [myclass].T_Sumcol_Text = ""
            [myclass].T_table_Name = Me.Name & "." & dgv.Name
            [myclass].OC_Dt_To_Dgv()
            '-----------------------------------------
            Optall.Checked = True
            dgv.Columns(0).Width = 180
            '------------------------------

        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Same binding for dgvqtsx, again leaving Optall checked as the default product scope.
    ''' </summary>
    Private Sub Fill_All_wsclb()
        Dim [myclass] As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable
        dt.Columns.Add("微商城类别", GetType(String))
        Try
            dgvqtsx.DataSource = Nothing
            '-----------------------------------------
            [myclass].T_Add_NO = False
            [myclass].T_Dgv = dgvqtsx
            [myclass].T_Dt = dt
            [myclass].T_RowHeadersVisible = False
            [myclass].T_SQLreader = Nothing
            [myclass].T_Sumcol_hjcols = New String() {}
            [myclass].T_Sumcol_Text = ""
            [myclass].T_table_Name = Me.Name & "." & dgvqtsx.Name
            [myclass].OC_Dt_To_Dgv()
            '-----------------------------------------
            Optall.Checked = True
            dgvqtsx.Columns(0).Width = 180
            '------------------------------

        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Passes the categories already in dgv to frmlb so they show as selected; on OK the grid rows
    ''' are replaced by the first path element of each chosen node, so the dialog's selection fully
    ''' determines the list.
    ''' </summary>
    Private Sub btnsale_selectsplb_Click(sender As Object, e As EventArgs) Handles btnsale_selectsplb.Click
        Optsplb.Checked = True
        Dim frm As frmlb
        Dim i As Integer
        Dim select_nodes() As String = Nothing
        ' i starts at -1 so the first row lands at index 0; the array grows by one per row and
        ' stays Nothing when the grid is empty.
        i = -1
        For Each dgvr As DataGridViewRow In dgv.Rows
            i = i + 1
            ReDim Preserve select_nodes(i)
            select_nodes(i) = dgvr.Cells("商品类别").Value.ToString
        Next
        '----------------------
        frm = New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then
            Return
        End If
        '----------------------
        frm.Set_Item_Type = "商品"
        frm.Allow_Edit = False
        frm.allow_mult_select_flag = True
        frm.Set_node_select_state(select_nodes)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dt As New DataTable
            Dim dr As DataRow
            Dim ii As Integer
            dt = dgv.DataSource
            ' The bound table is reused rather than replaced, so clearing it and adding rows keeps
            ' the column set up by Fill_All_Splb.
            dt.Rows.Clear()
            ' frm.select_nodes is the dialog's result array, distinct from the local string array
            ' of the same name, and only node_path(0) of each entry is kept.
            For ii = 0 To frm.select_nodes.GetUpperBound(0)
                dr = dt.NewRow
                dr("商品类别") = frm.select_nodes(ii).node_path(0)
                dt.Rows.Add(dr)
            Next
            dgv.DataSource = dt
        End If
        '----------------------

    End Sub

    ''' <summary>
    ''' Order matters: the Fill routines must bind the grids and set default options before
    ''' load_info casts each DataSource to a DataTable and overwrites those defaults; the pickers
    ''' get today 00:00:00 to 23:59:59 and keep that unless the stored record has Yxq_Flag set.
    ''' </summary>
    Private Sub frmwxxcx_khgys_info_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        dtpyxq_start.Value = Get_CurToday_DateAndTime000000()
        dtpyxq_end.Value = Get_CurToday_DateAndTime235959()
        Fill_All_Hylb()
        Fill_All_Splb()
        Fill_All_wsclb()
        load_info()
    End Sub
    '--------------------------------------------------
    Private Sub load_info()
        ' Rebuilds the controls from Wxxcx_hy_info_simp after Hy_Info_read; if that returns False,
        ' the defaults set by the Fill routines stay in place.
        Dim my_arr() As String
        Try
            If Hy_Info_read() = False Then
                Exit Sub
            End If
            '----------------------------------
            If Wxxcx_hy_info_simp.hy_enter_all = "所有会员" Then
                opthy_all.Checked = True
            Else
                opthylb.Checked = True
                Dim dt As New DataTable
                dt = dgvhylb.DataSource
                dt.Rows.Clear()
                Dim my_dt_str As String = Wxxcx_hy_info_simp.hy_enter_type
                ' Decoding example: "::VIP::Gold::" becomes vbLf-separated text that splits into
                ' "", "VIP", "Gold", ""; the empty pieces are skipped, so only VIP and Gold become
                ' rows, and a name that itself contained "::" would come back as two rows.
                my_dt_str = my_dt_str.Replace("::", vbLf)
                my_arr = my_dt_str.Split(vbLf)
                For i = 0 To my_arr.GetUpperBound(0)
                    If my_arr(i) <> "" Then
                        Dim dr As DataRow
                        dr = dt.NewRow
                        dr("会员类别") = my_arr(i)
                        dt.Rows.Add(dr)
                    End If
                Next
                dgvhylb.DataSource = dt
            End If
            '----------------------------------
            chkStop_Flag.Checked = Wxxcx_hy_info_simp.Stop_Flag
            If Wxxcx_hy_info_simp.Yxq_Flag = False Then
                optYxq_Flag_no.Checked = True
            Else
                optYxq_Flag_yes.Checked = True
                ' Stored dates are applied only when the validity flag is on; otherwise the
                ' pickers keep today's range from the Shown handler.
                dtpyxq_start.Value = OC_DbFiledVal_Ret_DateVal(Wxxcx_hy_info_simp.yxq_start)
                dtpyxq_end.Value = OC_DbFiledVal_Ret_DateVal(Wxxcx_hy_info_simp.yxq_end)
            End If
            '----------------------------------
            nudlookdaynum.Value = Wxxcx_hy_info_simp.hy_look_daynum
            chkhy_look_jfchgjr_flag.Checked = Wxxcx_hy_info_simp.hy_look_jfchgjr_flag
            chkhy_look_xfjr_flag.Checked = Wxxcx_hy_info_simp.hy_look_xfjr_flag
            chkhy_look_yechgjr_flag.Checked = Wxxcx_hy_info_simp.hy_look_yechgjr_flag
            '----------------------------------
            chkhy_look_sp_flag.Checked = Wxxcx_hy_info_simp.hy_look_sp_flag
            chkhy_look_lsj_flag.Checked = Wxxcx_hy_info_simp.hy_look_lsj_flag
            ' Only the two category modes are restored explicitly; 所有商品 or any other value falls
            ' to the empty Else and leaves Optall as checked by the Fill routines.
            Dim select_sptype As String = Wxxcx_hy_info_simp.look_select_sptype
            If select_sptype = "商品类别" Then
                Optsplb.Checked = True
                Dim dt As New DataTable
                dt = dgv.DataSource
                dt.Rows.Clear()
                Dim my_sp_str As String = Wxxcx_hy_info_simp.look_select_sp
                my_sp_str = my_sp_str.Replace("::", vbLf)
                my_arr = my_sp_str.Split(vbLf)
                For i = 0 To my_arr.GetUpperBound(0)
                    If my_arr(i) <> "" Then
                        Dim dr As DataRow
                        dr = dt.NewRow
                        dr("商品类别") = my_arr(i)
                        dt.Rows.Add(dr)
                    End If
                Next
                dgv.DataSource = dt
            ElseIf select_sptype = "微商城类别" Then
                Optwsclb.Checked = True
                Dim dt As New DataTable
                dt = dgvqtsx.DataSource
                dt.Rows.Clear()
                Dim my_sp_str As String = Wxxcx_hy_info_simp.look_select_sp
                my_sp_str = my_sp_str.Replace("::", vbLf)
                my_arr = my_sp_str.Split(vbLf)
                For i = 0 To my_arr.GetUpperBound(0)
                    If my_arr(i) <> "" Then
                        Dim dr As DataRow
                        dr = dt.NewRow
                        dr("微商城类别") = my_arr(i)
                        dt.Rows.Add(dr)
                    End If
                Next
                dgvqtsx.DataSource = dt
            Else

            End If

        Catch ex As Exception
            ' Errors are only shown; the form stays open with whatever was loaded before the
            ' failure.
            MessageBox.Show("显示会员登录信息失败!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnsale_selectsplb_Click but for dgvqtsx: frmlb is opened with item type 其它属性1,
    ''' and the first path element of each chosen node is stored under 微商城类别.
    ''' </summary>
    Private Sub btnsale_selectallqtsx_Click(sender As Object, e As EventArgs) Handles btnsale_selectallqtsx.Click
        Optwsclb.Checked = True
        Dim frm As frmlb
        Dim i As Integer
        Dim select_nodes() As String = Nothing
        i = -1
        For Each dgvr As DataGridViewRow In dgvqtsx.Rows
            i = i + 1
            ReDim Preserve select_nodes(i)
            select_nodes(i) = dgvr.Cells("微商城类别").Value.ToString
        Next
        '----------------------
        frm = New frmlb
        If frm Is Nothing OrElse frm.IsDisposed Then
            Return
        End If
        '----------------------
        frm.Set_Item_Type = "其它属性1"
        frm.Allow_Edit = False
        frm.allow_mult_select_flag = True
        frm.Set_node_select_state(select_nodes)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dt As New DataTable
            Dim dr As DataRow
            Dim ii As Integer
            dt = dgvqtsx.DataSource
            dt.Rows.Clear()
            For ii = 0 To frm.select_nodes.GetUpperBound(0)
                dr = dt.NewRow
                dr("微商城类别") = frm.select_nodes(ii).node_path(0)
                dt.Rows.Add(dr)
            Next
            dgvqtsx.DataSource = dt
        End If
        '----------------------

    End Sub

    ''' <summary>
    ''' Member categories are picked in frmselect_dgv_mult in multi-select mode without any
    ''' preselection; on OK the table rows are replaced with ret_item_list entries at indexes 0
    ''' through ret_select_num inclusive.
    ''' </summary>
    Private Sub btnhy_selectlb_Click(sender As Object, e As EventArgs) Handles btnhy_selectlb.Click
        opthylb.Checked = True
        Dim frm As New frmselect_dgv_mult("会员类别", "多选")
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dt As New DataTable
            dt = dgvhylb.DataSource
            dt.Rows.Clear()
            For i = 0 To frm.ret_select_num
                Dim dr As DataRow
                dr = dt.NewRow
                dr("会员类别") = frm.ret_item_list(i)
                dt.Rows.Add(dr)
            Next
            dgvhylb.DataSource = dt
        End If
    End Sub

End Class
