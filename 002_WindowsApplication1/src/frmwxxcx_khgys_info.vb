' Edits one account record that links a login (account, password, nickname) to either a customer
' or a supplier, with an optional validity window and per-type viewing and ordering rights. On
' Shown the pickers and the two category grids are set up, and then any account passed to the
' constructor is loaded into the controls. Save validates the input, copies the controls into the
' shared Wxxcx_khgys_info_simp record and calls the change or add routine, depending on whether an
' account was passed. Category selections and supplier viewing items are stored as single strings
' with each entry wrapped in "::", built by the Creat_ functions and split back apart in
' load_info. Option Compare Text makes the string comparisons in this file text-based rather than
' binary.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmwxxcx_khgys_info
    ''' <summary>
    ''' Account passed to the constructor. Empty means a new account is being created; otherwise it
    ''' names the record loaded on Shown and is the key passed to KhGys_Info_chg on save.
    ''' </summary>
    Private _sou_zh As String = ""

    Public Sub New(ByVal zh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        _sou_zh = zh

    End Sub
    ''' <summary>
    ''' Shows a message and returns False at the first missing input. The checks cover the account,
    ''' the customer or supplier for the chosen account type, and at least one row in the grid of
    ''' the selected category mode. That last check applies only when new wholesale documents are
    ''' allowed. The all-goods mode needs no rows.
    ''' </summary>
    Private Function check_val()
        If txtzh.Text = "" Then
            MessageBox.Show("帐号还没有输入!")
            txtzh.Focus()
            Return False
        End If


        If optzhtype_kh.Checked = True Then
            If Uc_kh1.GetBh = "" Then
                MessageBox.Show("客户还没有选择!")
                Return False
            End If
        End If

        If optzhtype_gys.Checked = True Then
            If Uc_Gys1.GetBh = "" Then
                MessageBox.Show("供应商还没有选择!")
                Return False
            End If
        End If


        If chkkh_newadd_pfdj_flag.Checked = True Then
            If Optsplb.Checked = True Then
                If dgv.Rows.Count = 0 Then
                    MessageBox.Show("您选择了允许录入批销单据,指定【商品类别】还没有选取！")
                    Return False
                End If
            End If

            If Optwsclb.Checked = True Then
                If dgvqtsx.Rows.Count = 0 Then
                    MessageBox.Show("指定【商品的微商城分类】还没有选取！")
                    Return False
                End If
            End If


        End If


        Return True
    End Function

    ''' <summary>
    ''' The form closes only when the save routine reports success; otherwise it stays open with the
    ''' entered values.
    ''' </summary>
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        If write_val() = False Then
            Return
        End If
        If _sou_zh <> "" Then
            If KhGys_Info_chg(_sou_zh) = True Then
                MessageBox.Show("保存成功!")
                Close()
            Else

            End If

        Else
            If KhGys_Info_Add(False) = True Then
                MessageBox.Show("保存成功!")
                Close()
            Else

            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs check_val first, then fills the shared Wxxcx_khgys_info_simp record. Any exception
    ''' while copying is shown and reported as False, so btnsave_Click does not save.
    ''' </summary>
    Private Function write_val() As Boolean
        Try
            If check_val() = False Then
                Return False
            End If

            Wxxcx_khgys_info_simp.zh = txtzh.Text
            Wxxcx_khgys_info_simp.pwd = txtpwd.Text
            Wxxcx_khgys_info_simp.nc = txtnc.Text
            Wxxcx_khgys_info_simp.Stop_Flag = chkStop_Flag.Checked

            ' The validity flag is True unless the "no" option is chosen. The start and end dates
            ' are stored as formatted strings even when the flag is off.
            Wxxcx_khgys_info_simp.Yxq_Flag = IIf(optYxq_Flag_no.Checked = True, False, True)
            Wxxcx_khgys_info_simp.yxq_start = dtpyxq_start.Value.ToString(OC_format_DateTime)
            Wxxcx_khgys_info_simp.yxq_end = dtpyxq_end.Value.ToString(OC_format_DateTime)

            ' Anything other than the customer option is saved as a supplier account, using the
            ' supplier picker's number and name.
            If optzhtype_kh.Checked = True Then
                Wxxcx_khgys_info_simp.zhtype = YwDj_DwType.Kh
                Wxxcx_khgys_info_simp.dwbh = Uc_kh1.GetBh()
                Wxxcx_khgys_info_simp.dwmc = Uc_kh1.Getmc()
            Else
                Wxxcx_khgys_info_simp.zhtype = YwDj_DwType.Gys
                Wxxcx_khgys_info_simp.dwbh = Uc_Gys1.GetBh()
                Wxxcx_khgys_info_simp.dwmc = Uc_Gys1.Getmc()

            End If


            Wxxcx_khgys_info_simp.kh_look_pfdj_flag = chkkh_look_pfdj_flag.Checked
            Wxxcx_khgys_info_simp.kh_look_pfdj_days = nudkh_look_pfdj_days.Value

            Wxxcx_khgys_info_simp.kh_newadd_pfdj_flag = chkkh_newadd_pfdj_flag.Checked
            ' Whichever mode option is checked sets the text tag that load_info later matches in
            ' its Select Case.
            If Optall.Checked = True Then
                Wxxcx_khgys_info_simp.kh_pfdj_select_sptype = "所有商品"

            End If


            If Optsplb.Checked = True Then
                Wxxcx_khgys_info_simp.kh_pfdj_select_sptype = "商品类别"

            End If

            If Optwsclb.Checked = True Then
                Wxxcx_khgys_info_simp.kh_pfdj_select_sptype = "微商城类别"

            End If

            Wxxcx_khgys_info_simp.kh_pfdj_select_sp = Creat_Splb_String()

            Wxxcx_khgys_info_simp.gys_look_sp_items = Creat_gys_look_sp_items_String()
            Wxxcx_khgys_info_simp.gys_salenum_days = nudgys_salenum_days.Value


            Return True
        Catch ex As Exception
            MessageBox.Show("保存失败!" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Builds the supplier viewing items as "::"-wrapped entries, and the result always starts with
    ''' "::". For example, with stock quantity and sales quantity checked it returns
    ''' "::库存数量::销售数量::"; with nothing checked it returns just "::".
    ''' </summary>
    Private Function Creat_gys_look_sp_items_String() As String
        Dim s As String = "::"
        If chkgys_look_sp_items_kcsl.Checked = True Then
            s = s & "库存数量::"

        End If
        If chkgys_look_sp_items_zhjhsj.Checked = True Then
            s = s & "最后进货时间::"

        End If

        If chkgys_look_sp_items_salenum.Checked = True Then
            s = s & "销售数量::"

        End If

        Return s
    End Function
    ''' <summary>
    ''' Returns an empty string for all goods. Otherwise it joins the selected grid's category
    ''' cells, so rows A and B give "::A::B::" and an empty grid gives "::".
    ''' </summary>
    Private Function Creat_Splb_String() As String
        If Optall.Checked = True Then Return ""
        Dim s As String = "::"

        If Optsplb.Checked = True Then
            For Each row As DataGridViewRow In dgv.Rows
                s = s & row.Cells("商品类别").Value.ToString & "::"

            Next
        End If

        If Optwsclb.Checked = True Then
            For Each row As DataGridViewRow In dgvqtsx.Rows
                s = s & row.Cells("微商城类别").Value.ToString & "::"

            Next
        End If

        Return s
    End Function

    ''' <summary>
    ''' Binds an empty one-column DataTable to dgv through Class_SQLRD_DT_DGV, so later code can
    ''' read dgv.DataSource back as a DataTable and add rows to it. On failure the error is shown
    ''' and the method exits.
    ''' </summary>
    Private Sub Fill_All_Splb()

        Dim xls As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable
        dt.Columns.Add("商品类别", GetType(String))


        Try


            dgv.DataSource = Nothing

            xls.T_Add_NO = False
            xls.T_Dgv = dgv
            xls.T_Dt = dt
            xls.T_RowHeadersVisible = False

            xls.T_SQLreader = Nothing
            xls.T_Sumcol_hjcols = New String() {}
            xls.T_Sumcol_Text = ""
            xls.T_table_Name = Me.Name & "." & dgv.Name
            xls.OC_Dt_To_Dgv()
            ' Resets the mode to all goods. load_info runs after this in the Shown handler and may
            ' switch it.
            Optall.Checked = True
            dgv.Columns(0).Width = 180
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End Try


    End Sub


    ''' <summary>
    ''' Does the same as Fill_All_Splb for the mini-store category grid dgvqtsx, and also resets the
    ''' mode to all goods.
    ''' </summary>
    Private Sub Fill_All_wsclb()

        Dim xls As New Class_SQLRD_DT_DGV
        Dim dt As New DataTable
        dt.Columns.Add("微商城类别", GetType(String))


        Try


            dgvqtsx.DataSource = Nothing

            xls.T_Add_NO = False
            xls.T_Dgv = dgvqtsx
            xls.T_Dt = dt
            xls.T_RowHeadersVisible = False

            xls.T_SQLreader = Nothing
            xls.T_Sumcol_hjcols = New String() {}
            xls.T_Sumcol_Text = ""
            xls.T_table_Name = Me.Name & "." & dgvqtsx.Name
            xls.OC_Dt_To_Dgv()
            Optall.Checked = True
            dgvqtsx.Columns(0).Width = 180

        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End Try


    End Sub


    ''' <summary>
    ''' Switches the mode to categories first, then copies the current grid values into node so the
    ''' chooser can pre-mark them.
    ''' </summary>
    Private Sub btnsale_selectsplb_Click(sender As Object, e As EventArgs) Handles btnsale_selectsplb.Click
        Optsplb.Checked = True
        Dim node() As String = Nothing
        Dim cur_row_index As Integer = -1


        ' The array grows by one for each row, so with two rows cur_row_index ends at 1 and node
        ' has two entries. With no rows node stays Nothing.
        For Each row As DataGridViewRow In dgv.Rows
            cur_row_index = cur_row_index + 1
            ReDim Preserve node(0 To cur_row_index)
            node(cur_row_index) = row.Cells("商品类别").Value.ToString
        Next

        Dim frm1 As New frmlb

        If frm1 Is Nothing OrElse frm1.IsDisposed = True Then Return
        frm1.Set_Item_Type = "商品"
        frm1.Allow_Edit = False
        frm1.allow_mult_select_flag = True

        frm1.Set_node_select_state(node)
        ' On OK the grid's rows are replaced by the first path element of each selected node; on
        ' cancel the grid is unchanged. The chooser is disposed either way.
        If frm1.ShowDialog = DialogResult.OK Then
            Dim dt As New DataTable
            ' Reuses the DataTable bound by Fill_All_Splb, so this depends on the Shown handler
            ' having run.
            dt = dgv.DataSource
            dt.Rows.Clear()


            For i = 0 To frm1.select_nodes.GetUpperBound(0)

                Dim newrow As DataRow = dt.NewRow
                newrow("商品类别") = frm1.select_nodes(i).node_path(0)

                dt.Rows.Add(newrow)
            Next

            dgv.DataSource = dt


        End If
        frm1.Dispose()
    End Sub

    ''' <summary>
    ''' The order matters: pickers and grids must be bound before load_info selects a customer or
    ''' supplier and adds rows to the grids' DataTables. For a new account the dates default to the
    ''' start and end of today.
    ''' </summary>
    Private Sub frmwxxcx_khgys_info_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Uc_kh1.Fill_Val(False, Nothing)
        Uc_Gys1.Fill_Val(False, Nothing)
        dtpyxq_start.Value = Get_CurToday_DateAndTime000000()
        dtpyxq_end.Value = Get_CurToday_DateAndTime235959()
        Fill_All_Splb()
        Fill_All_wsclb()
        If _sou_zh <> "" Then load_info(_sou_zh)
    End Sub
    ''' <summary>
    ''' Copies the first element of Wxxcx_khgys_info_arr into the controls. A zero result from
    ''' KhGys_Info_read leaves the defaults set on Shown. Any exception is shown together with the
    ''' account.
    ''' </summary>
    Private Sub load_info(ByVal zh As String)

        Try
            If KhGys_Info_read(zh) = 0 Then Return


            '接下来填充基本信息

            With Wxxcx_khgys_info_arr(0)
                txtzh.Text = .zh
                txtpwd.Text = .pwd
                txtnc.Text = .nc
                chkStop_Flag.Checked = .Stop_Flag
                ' Saved dates are applied only when the validity flag is set; otherwise the
                ' pickers keep today's defaults.
                If .Yxq_Flag = False Then
                    optYxq_Flag_no.Checked = True
                Else
                    optYxq_Flag_yes.Checked = True
                    dtpyxq_start.Value = OC_DbFiledVal_Ret_DateVal(.yxq_start)
                    dtpyxq_end.Value = OC_DbFiledVal_Ret_DateVal(.yxq_end)

                End If
                If .zhtype = YwDj_DwType.Kh Then
                    optzhtype_kh.Checked = True
                    Uc_kh1.SetBh(.dwbh)
                Else
                    optzhtype_gys.Checked = True
                    Uc_Gys1.SetBh(.dwbh)

                End If


                nudkh_look_pfdj_days.Value = .kh_look_pfdj_days
                chkkh_look_pfdj_flag.Checked = .kh_look_pfdj_flag
                chkkh_newadd_pfdj_flag.Checked = .kh_newadd_pfdj_flag

                ' The text tag chooses which grid to refill. Any other value leaves the all-goods
                ' mode set by the Fill_All_ methods.
                Select Case .kh_pfdj_select_sptype
                    Case "商品类别"
                        Optsplb.Checked = True
                        Dim dt As New DataTable
                        dt = dgv.DataSource
                        dt.Rows.Clear()
                        Dim s1 As String = .kh_pfdj_select_sp
                        ' Turns each "::" into a line feed and splits the result, so "::A::B::"
                        ' becomes "", "A", "B", "". The empty pieces are skipped below.
                        s1 = s1.Replace("::", vbLf)
                        Dim aa() As String = s1.Split(vbLf)

                        For i = 0 To aa.GetUpperBound(0)
                            If aa(i) <> "" Then
                                Dim newrow As DataRow = dt.NewRow
                                newrow("商品类别") = aa(i)

                                dt.Rows.Add(newrow)
                            End If
                        Next
                        dgv.DataSource = dt


                    Case "微商城类别"
                        Optwsclb.Checked = True
                        Dim dt As New DataTable
                        dt = dgvqtsx.DataSource
                        dt.Rows.Clear()
                        Dim s1 As String = .kh_pfdj_select_sp
                        s1 = s1.Replace("::", vbLf)
                        Dim aa() As String = s1.Split(vbLf)

                        For i = 0 To aa.GetUpperBound(0)
                            If aa(i) <> "" Then
                                Dim newrow As DataRow = dt.NewRow
                                newrow("微商城类别") = aa(i)

                                dt.Rows.Add(newrow)
                            End If
                        Next
                        dgvqtsx.DataSource = dt

                    Case Else

                End Select

                '以下恢复供应商允许显示商品信息
                Dim s As String = .gys_look_sp_items
                ' Uses the same split for the supplier viewing items. Pieces that match none of
                ' the three names, such as the empty ends, are ignored.
                s = s.Replace("::", vbLf)
                Dim aa2() As String = s.Split(vbLf)
                chkgys_look_sp_items_kcsl.Checked = False
                chkgys_look_sp_items_zhjhsj.Checked = False
                For i = 0 To aa2.GetUpperBound(0)
                    Dim s1 As String = aa2(i)
                    If s1 = "库存数量" Then
                        chkgys_look_sp_items_kcsl.Checked = True
                    ElseIf s1 = "最后进货时间" Then
                        chkgys_look_sp_items_zhjhsj.Checked = True
                    ElseIf s1 = "销售数量" Then
                        chkgys_look_sp_items_salenum.Checked = True

                    End If


                Next
                nudgys_salenum_days.Value = .gys_salenum_days
            End With


        Catch ex As Exception
            MessageBox.Show("显示帐号:" & zh & " 信息失败!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnsale_selectsplb_Click for mini-store categories: it opens the chooser on the
    ''' "其它属性1" item type and refills dgvqtsx.
    ''' </summary>
    Private Sub btnsale_selectallqtsx_Click(sender As Object, e As EventArgs) Handles btnsale_selectallqtsx.Click
        Optwsclb.Checked = True
        Dim node() As String = Nothing
        Dim cur_row_index As Integer = -1


        For Each row As DataGridViewRow In dgvqtsx.Rows
            cur_row_index = cur_row_index + 1
            ReDim Preserve node(0 To cur_row_index)
            node(cur_row_index) = row.Cells("微商城类别").Value.ToString
        Next

        Dim frm1 As New frmlb

        If frm1 Is Nothing OrElse frm1.IsDisposed = True Then Return
        frm1.Set_Item_Type = "其它属性1"

        frm1.Allow_Edit = False
        frm1.allow_mult_select_flag = True

        frm1.Set_node_select_state(node)
        If frm1.ShowDialog = DialogResult.OK Then
            Dim dt As New DataTable
            dt = dgvqtsx.DataSource
            dt.Rows.Clear()


            For i = 0 To frm1.select_nodes.GetUpperBound(0)

                Dim newrow As DataRow = dt.NewRow
                newrow("微商城类别") = frm1.select_nodes(i).node_path(0)

                dt.Rows.Add(newrow)
            Next

            dgvqtsx.DataSource = dt


        End If
        frm1.Dispose()
    End Sub
End Class
