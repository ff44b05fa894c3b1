' Lists activity records of one business type, given to the constructor, in the grid DGV and lets
' the user add, edit, delete, reorder, print, pick one, or make a QR code for one.
' load_hd_ggxx_list reads the records through HY_wxxcx.mdl_wxxcx_hy_para into the module array
' HD_GGXX_ARR, copies them into Dt and binds Dt to DGV through CLass_Dgv. An add or edit dialog
' that returns OK, a failed delete, and the find button all rerun that load. Option Compare Text
' makes every string comparison here, including the date-text tests in the publish filter, a text
' comparison. When opened as a picker, Ret_hd leaves the chosen number and name in the public
' fields and closes the form with OK.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports System.IO.File
Imports System.Data.OleDb
Public Class frmset_hyxcx_hd_ggxx_list
    ''' <summary>
    ''' Binds Dt to DGV. The same helper is reconfigured and reused on every reload.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As DataTable = New DataTable '当月库存商品表
    Dim ywlx As String = ""
    ''' <summary>
    ''' Empty until Ret_hd fills them. The caller reads them after the dialog returns OK.
    ''' </summary>
    Public select_hdbh As String = ""
    Public select_hdmc As String = ""
    ''' <summary>
    ''' _ywlx selects which records are read. It is also passed to the add/edit form and the reorder
    ''' call, and the value "splist" adds a note in lbreadme.
    ''' </summary>
    Public Sub New(ByVal _ywlx As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        ywlx = _ywlx
    End Sub
    Private Sub frmset_hyxcx_hd_ggxx_list_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call load_hd_ggxx_list()

        lbreadme.Text = ""
        If ywlx = "splist" Then
            lbreadme.Text = "如有多个项目，则只会在【微商城】同时只会展示一个项目"

        End If

    End Sub
    Private Sub load_hd_ggxx_list()
        Dt = New DataTable '当月库存商品表
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("活动编号", GetType(String))
        Dt.Columns.Add("项目名称", GetType(String))
        Dt.Columns.Add("起始日期", GetType(String))
        Dt.Columns.Add("终止日期", GetType(String))
        Dt.Columns.Add("是否发布", GetType(Boolean))
        Dt.Columns.Add("更新日期", GetType(String))
        Dt.Columns.Add("详情", GetType(String))


        ' Results land in the shared HD_GGXX_ARR, which the loop reads. If it is Nothing, Dt stays
        ' empty with only its columns.
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_read_arr("", "like", ywlx)

        Dim dr As DataRow
        If Not IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR) Then
            For I = 0 To HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR.GetUpperBound(0)
                With HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(I)
                    dr = Dt.NewRow
                    ' The sequence column is the 1-based position in the array, not a stored
                    ' field.
                    dr("序号") = I + 1
                    dr("活动编号") = .bh
                    dr("项目名称") = .mc
                    ' Both dates are stored as text in OC_format_DateTime, which is the form
                    ' chkaloow_zx_CheckedChanged compares against the current time.
                    dr("起始日期") = .start_rqsj.ToString(OC_format_DateTime)
                    dr("终止日期") = .end_rqsj.ToString(OC_format_DateTime)
                    dr("是否发布") = .disp_flag
                    dr("更新日期") = .update_rqsj
                    dr("详情") = .remark
                    Dt.Rows.Add(dr)
                End With
            Next
        End If


        CLass_Dgv.T_Dt = Dt
        CLass_Dgv.T_Dgv = Me.DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = New String() {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()

        Me.DGV.Columns("活动编号").Visible = True


        CLass_Dgv.OC_Close_DGV_Sort(-1)
        ' Rebinding creates fresh rows that are all visible, so the checked filter must be
        ' reapplied after every load.
        If chkaloow_zx.Checked Then Call chkaloow_zx_CheckedChanged(chkaloow_zx, EventArgs.Empty)
    End Sub

    Private Sub Btnhd_Find_Click(sender As Object, e As EventArgs) Handles Btnhd_Find.Click
        Call load_hd_ggxx_list()
    End Sub

    Private Sub Btnhd_add_Click(sender As Object, e As EventArgs) Handles Btnhd_add.Click
        Dim f As New frmset_hyxcx_hd_ggxx_info("", ywlx)
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call load_hd_ggxx_list()
        End If
        f.Dispose()
    End Sub

    Private Sub Btnhd_chg_Click(sender As Object, e As EventArgs) Handles Btnhd_chg.Click
        ' Uses the current row, or else the first selected row. With neither, nothing opens.
        If DGV.Rows.Count = 0 Then Exit Sub
        Dim hd_bh As String, index As Integer
        index = -1
        If Not IsNothing(DGV.CurrentRow) Then
            index = DGV.CurrentRow.Index
        ElseIf Not IsNothing(DGV.SelectedRows) AndAlso DGV.SelectedRows.Count > 0 Then
            index = DGV.SelectedRows(0).Index
        End If
        If index = -1 Then Exit Sub

        hd_bh = DGV.Rows(index).Cells("活动编号").Value.ToString '获取活动编号
        ' A non-empty number opens the info form on that record, while Btnhd_add passes "" to
        ' create one.
        Dim f As New frmset_hyxcx_hd_ggxx_info(hd_bh, ywlx)
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call load_hd_ggxx_list()
        End If
        f.Dispose()
    End Sub

    Private Sub Btnhd_del_Click(sender As Object, e As EventArgs) Handles Btnhd_del.Click
        Call del()
    End Sub
    ''' <summary>
    ''' Rows are removed from the grid before HD_GGXX_del runs. When it returns False, the grid is
    ''' reloaded so the removed rows come back, or a hint is shown if nothing was chosen. Returns
    ''' True only when the delete call succeeds.
    ''' </summary>
    Private Function del() As Boolean
        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return False


        Dim hd_bhArr() As String = Nothing '活动编号
        Dim getflag As Boolean = False '清除标记
        Dim cnt As Integer = -1
        ' Walks from the bottom up so RemoveAt does not shift the indexes of rows still to be
        ' visited.
        For I = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(I).Selected = True Then
                cnt += 1
                ReDim Preserve hd_bhArr(cnt)
                hd_bhArr(cnt) = DGV.Rows(I).Cells("活动编号").Value.ToString
                DGV.Rows.RemoveAt(I)
                getflag = True
            End If
        Next
        If getflag = False Then
            ' With no selected rows, falls back to the current row alone.
            If DGV.CurrentRow Is Nothing = False Then '记录非空

                cnt += 1
                ReDim Preserve hd_bhArr(cnt)
                hd_bhArr(cnt) = DGV.CurrentRow.Cells("活动编号").Value.ToString

                DGV.Rows.Remove(DGV.CurrentRow)
                getflag = True

            End If
        End If

        ' If nothing was chosen, hd_bhArr is still Nothing here.
        If HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_del(hd_bhArr) = True Then
            Return True
        Else
            If getflag = False Then
                MsgBox("您还没有选中，请点击表格选择")
            Else
                Call load_hd_ggxx_list()
            End If
            Return False
        End If
    End Function

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub Btnhd_DgvSet_Click(sender As Object, e As EventArgs) Handles Btnhd_DgvSet.Click
        Dim a As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        a.Left = MousePosition.X
        a.Top = MousePosition.Y
        a.ShowDialog()
        a.Dispose()
    End Sub


    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        ' A double-click behaves like the edit button on the current row.
        Call Btnhd_chg_Click(DGV, e)
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        Dim f As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "活动列表", "")
        ' The print form is shown only if it is still usable after construction.
        If f Is Nothing OrElse f.IsDisposed = True Then Exit Sub
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Unchecked shows every row. Checked hides each row that is unpublished, or whose start text
    ''' is after the current time text, or whose end text is before it.
    ''' </summary>
    Private Sub chkaloow_zx_CheckedChanged(sender As Object, e As EventArgs) Handles chkaloow_zx.CheckedChanged
        If chkaloow_zx.Checked = False Then
            For Each R As DataGridViewRow In DGV.Rows
                R.Visible = True
            Next
        Else
            Dim r1, r2 As String
            Dim flag_fb As Boolean
            ' A DataGridView cannot hide the row holding the current cell, so the current cell is
            ' cleared first.
            DGV.CurrentCell = Nothing
            For Each R As DataGridViewRow In DGV.Rows

                r1 = R.Cells("起始日期").Value.ToString '获取起始日期
                r2 = R.Cells("终止日期").Value.ToString '获取截止日期
                ' The publish cell is converted to a Boolean by OC_DbFiledVal_Ret_BooleanVal
                ' before the test.
                flag_fb = OC_DbFiledVal_Ret_BooleanVal(R.Cells("是否发布").Value) '获取是否发布标记
                If Now.ToString(OC_format_DateTime) < r1 _
                    Or Now.ToString(OC_format_DateTime) > r2 _
                    Or flag_fb = False Then
                    '尚未到期的 和 不在发布中的
                    R.Visible = False
                Else
                    R.Visible = True
                End If

            Next
        End If
    End Sub

    Private Sub btndgv_move_up_Click(sender As Object, e As EventArgs) Handles btndgv_move_up.Click
        Call Dgv_Row_Move_Up(DGV)
    End Sub

    Private Sub btndgv_move_down_Click(sender As Object, e As EventArgs) Handles btndgv_move_down.Click
        Call Dgv_Row_Move_Down(DGV)
    End Sub

    ''' <summary>
    ''' Sends every grid row's number, hidden ones included, in display order, so the saved order
    ''' follows the order the move buttons produced.
    ''' </summary>
    Private Sub btnsaveorder_Click(sender As Object, e As EventArgs) Handles btnsaveorder.Click
        Dim hd_bhArr() As String = Nothing '活动编号
        Dim i = 0 '顺序号
        ' With zero or one row there is nothing to reorder, so success is reported without calling
        ' HD_GGXX_re_xh.
        If DGV.Rows.Count <= 1 Then
            MessageBox.Show("保存完成!")
            Exit Sub
        End If
        ReDim hd_bhArr(DGV.Rows.Count - 1)
        For I = 0 To DGV.Rows.Count - 1
            hd_bhArr(I) = DGV.Rows(I).Cells("活动编号").Value.ToString
        Next

        If HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_re_xh(ywlx, hd_bhArr) = True Then
            MessageBox.Show("保存完成")
        End If

    End Sub

    ''' <summary>
    ''' The caller sets this before showing the form. "单选" shows the select button and any other
    ''' value hides it. The result is always True.
    ''' </summary>
    Public Function Set_Window_Work_State(ByVal _Work_State_str As String) As Boolean
        Select Case _Work_State_str
            Case "单选"
                Me.btnselect.Visible = True
            Case Else
                Me.btnselect.Visible = False
        End Select
        Return True
    End Function

    '返回选择的活动ID
    Private Sub Ret_hd()

        ' The selection needs a current row. Without one, the fields keep their previous values
        ' and the form stays open.
        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格中的记录！", MsgBoxStyle.Information)
            Exit Sub
        End If
        select_hdbh = DGV.Rows(DGV.CurrentRow.Index).Cells("活动编号").Value.ToString
        select_hdmc = DGV.Rows(DGV.CurrentRow.Index).Cells("项目名称").Value.ToString
        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub


    Private Sub btnselect_Click(sender As Object, e As EventArgs) Handles btnselect.Click
        Call Ret_hd()
    End Sub

    Private Sub btncreatqrcode_sjhdbh_Click(sender As Object, e As EventArgs) Handles btncreatqrcode_sjhdbh.Click
        If DGV.Rows.Count = 0 Then Exit Sub

        ' Row choice works the same way as in the edit handler.
        Dim index As Integer = -1
        If Not IsNothing(DGV.CurrentRow) Then
            index = DGV.CurrentRow.Index
        ElseIf Not IsNothing(DGV.SelectedRows) AndAlso DGV.SelectedRows.Count > 0 Then
            index = DGV.SelectedRows(0).Index
        End If
        If index = -1 Then Exit Sub
        Dim local_value_string As String = DGV.Rows(index).Cells("项目名称").Value.ToString
        Dim local_key_string As String = DGV.Rows(index).Cells("活动编号").Value.ToString
        ' A row with an empty activity number gets no QR code.
        If local_key_string = "" Then
            Exit Sub
        End If

        HY_wxxcx.mdl_wxxcx_hy_para.creatqrcode_sjhdbh(local_key_string, local_value_string)

    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only a right-button release opens the grid's shared context handling.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
