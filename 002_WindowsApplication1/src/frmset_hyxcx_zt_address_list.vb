' Shows a list of pickup addresses in DGV and lets the user add, edit, delete, print and, in "单选"
' mode, pick one. load_list asks mdl_wxxcx_hy_para to refill Zt_address_ARR, copies each entry
' into a fresh DataTable and hands it to CLass_Dgv to bind to DGV. Add and edit open
' frmset_hyxcx_zt_address_info and reload on OK. Delete passes the address_id values of the chosen
' rows to Zt_address_del. Selection stores the current row's address_id in select_address_id and
' closes with OK, so the caller sets the mode before showing the form and reads the field
' afterwards.
Option Compare Text
Imports System.Windows.Forms
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.HY_wxxcx
Public Class frmset_hyxcx_zt_address_list
    ''' <summary>
    ''' Kept for the form's lifetime; each load_list reassigns its table, grid and settings before
    ''' binding.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    ''' <summary>
    ''' Stays "" unless Ret_id sets it, so a caller should read it only after an OK result.
    ''' </summary>
    Public select_address_id As String = ""

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        load_list()
    End Sub
    ''' <summary>
    ''' Only "单选" shows the select button; Option Compare Text makes the match case-insensitive, and
    ''' any other value hides it.
    ''' </summary>
    Public Function Set_Window_Work_State(_Work_State_str As String) As Boolean
        Select Case _Work_State_str
            Case "单选"
                btnselect_simp.Visible = True
            Case Else
                btnselect_simp.Visible = False

        End Select
        Return True
    End Function
    Private Sub load_list()
        ' A new table on every call keeps a reload from duplicating columns or rows.
        Dt = New DataTable
        Dt.Columns.Add("address_id", GetType(String))
        Dt.Columns.Add("省", GetType(String))
        Dt.Columns.Add("市", GetType(String))
        Dt.Columns.Add("区", GetType(String))
        Dt.Columns.Add("地址", GetType(String))
        Dt.Columns.Add("电话", GetType(String))
        Dt.Columns.Add("联系人", GetType(String))
        Dt.Columns.Add("门店名称", GetType(String))
        Dt.Columns.Add("仓库", GetType(String))
        Dt.Columns.Add("默认", GetType(Boolean))

        ' Refills Zt_address_ARR with an empty argument; if the array stays Nothing, the grid gets
        ' the columns with no rows.
        mdl_wxxcx_hy_para.Zt_address_read_arr("")

        If Not IsNothing(mdl_wxxcx_hy_para.Zt_address_ARR) Then

            '_Zt_address 'address_id,she,shi,qu,[address ],tel,lxr,storeid,storename,ckid,ckname,default_address_flag
            Dim Dr As DataRow
            ' Of the store and warehouse fields, only storename and ckname are copied.
            For J = 0 To mdl_wxxcx_hy_para.Zt_address_ARR.GetUpperBound(0)

                With mdl_wxxcx_hy_para.Zt_address_ARR(J)
                    Dr = Dt.NewRow
                    Dr("address_id") = .address_id
                    Dr("省") = .she
                    Dr("市") = .shi
                    Dr("区") = .qu
                    Dr("地址") = .address
                    Dr("电话") = .tel
                    Dr("联系人") = .lxr
                    Dr("门店名称") = .storename
                    Dr("仓库") = .ckname
                    Dr("默认") = .default_address_flag


                    Dt.Rows.Add(Dr)
                End With

            Next
        End If
        ' The table and grid must be set before OC_Dt_To_Dgv runs.
        CLass_Dgv.T_Dt = Dt

        CLass_Dgv.T_Dgv = DGV


        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True


        CLass_Dgv.T_table_Name = Me.Name & DGV.Name


        CLass_Dgv.OC_Dt_To_Dgv()

        ' The column is hidden only after binding, and it remains readable by name for edit,
        ' delete and select.
        DGV.Columns.Item("address_id").Visible = False
        DGV.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click

        load_list()

    End Sub

    Private Sub Btnadd_Click(sender As Object, e As EventArgs) Handles Btnadd.Click
        Dim s As New frmset_hyxcx_zt_address_info("")

        If s.ShowDialog() = Windows.Forms.DialogResult.OK Then
            load_list()
        End If
        s.Dispose()

    End Sub
    Private Sub Btndel_Click(sender As Object, e As EventArgs) Handles Btndel.Click
        If del() Then load_list()
    End Sub

    Private Function del() As Boolean

        ' Answering No returns False, so the caller skips the reload.
        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return False
        Dim _find As Boolean = False
        Dim arr_string() As String = Nothing
        Dim Myarr_count As Integer = -1
        ' Runs bottom-up because RemoveAt shifts later indices; with rows 1 and 3 selected, row 3
        ' goes first and row 1 keeps its index.
        For J = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows.Item(J).Selected Then

                Myarr_count += 1
                ReDim Preserve arr_string(Myarr_count)
                arr_string(Myarr_count) = DGV.Rows.Item(J).Cells("address_id").Value.ToString
                DGV.Rows.RemoveAt(J)


                _find = True
            End If
        Next


        ' With no selected rows, it falls back to the current row.
        If Not _find Then
            If Not IsNothing(DGV.CurrentRow) Then
                Myarr_count += 1
                ReDim Preserve arr_string(Myarr_count)
                arr_string(Myarr_count) = DGV.CurrentRow.Cells("address_id").Value.ToString
                DGV.Rows.Remove(DGV.CurrentRow)

                _find = True
            End If
        End If

        ' On success the caller reloads. On failure, a reload restores rows already removed from
        ' the grid, or the user is prompted if nothing was chosen.
        If mdl_wxxcx_hy_para.Zt_address_del(arr_string) Then
            Return True
        Else
            If _find Then
                load_list()
            Else
                MsgBox("您还没有选中，请点击表格选择")
            End If
            Return False
        End If


    End Function

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btndgvset_Click(sender As Object, e As EventArgs) Handles Btnhd_DgvSet.Click

        ' The menu opens at the mouse pointer.
        Dim a As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)


        a.Left = MousePosition.X
        a.Top = MousePosition.Y

        a.ShowDialog()
        a.Dispose()
    End Sub

    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        ' A double-click takes the same path as the edit button.
        Btnchg_Click(DGV, e)
    End Sub

    Private Sub Btnchg_Click(sender As Object, e As EventArgs) Handles Btnchg.Click
        If DGV.Rows.Count = 0 Then Exit Sub
        If Not IsNothing(DGV.CurrentRow) Then

            ' The id is passed through OC_DbFiledVal_Ret_StrVal before it reaches the edit form.
            Dim s As String = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("address_id").Value.ToString)

            Dim F As New frmset_hyxcx_zt_address_info(s)
            If F.ShowDialog = Windows.Forms.DialogResult.OK Then
                load_list()
            End If
            F.Dispose()
        Else
            MessageBox.Show("请先选择表格中的行!")

        End If
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "自提地址", "")
        ' Exits without showing the print form if it is already disposed after construction.
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub
        F.ShowDialog()
        F.Dispose()

    End Sub

    Private Sub btnselect_simp_Click(sender As Object, e As EventArgs) Handles btnselect_simp.Click
        ' Acts only while the button is visible, that is, in single-select mode.
        If btnselect_simp.Visible = True Then
            Ret_id()
        End If

    End Sub

    Private Sub Ret_id()

        If DGV.CurrentRow Is Nothing Then
            MsgBox("请先选择表格的行！", MsgBoxStyle.Information)
        Else
            select_address_id = DGV.Rows.Item(DGV.CurrentRow.Index).Cells("address_id").Value.ToString
            ' Setting DialogResult closes the modal form with OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
