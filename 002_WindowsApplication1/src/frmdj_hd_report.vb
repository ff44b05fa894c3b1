' Shows three product-discrepancy grids on one report form: products missing from entry, products
' entered that do not exist, and products whose quantities differ. A caller passes the three
' tables to set_data, which binds each grid, runs a Class_SQLRD_DT_DGV helper on it, and then
' adjusts columns. Each grid then has the same three behaviours: right-click is delegated to a
' shared routine, a print button opens frmprndgv for that grid, and a filter textbox hides rows
' that do not match.
Option Compare Text

Public Class frmdj_hd_report



    ''' <summary>
    ''' One helper per grid, kept as fields so each grid's settings stay on its own instance after
    ''' set_data returns.
    ''' </summary>
    Dim Class_Dgv_no_input_sp As New Class_SQLRD_DT_DGV
    Dim Class_Dgv_input_err_sp As New Class_SQLRD_DT_DGV
    Dim Class_Dgv_input_sl_sp As New Class_SQLRD_DT_DGV

    ''' <summary>
    ''' Must run after the form's controls exist and before the user filters. The first and third
    ''' tables need a "bkid" column, the second needs "数量", and the third needs "单据数量", "核对数量" and
    ''' "差值". If any of these columns is missing, Columns(...) returns Nothing and the property
    ''' access throws.
    ''' </summary>
    Public Sub set_data(ByVal dt_no_input_sp As DataTable, _
                        ByVal dt_input_err_sp As DataTable, _
                        ByVal dt_input_sl_sp As DataTable)
        Me.DGV_no_input_sp.DataSource = dt_no_input_sp
        Me.dgv_input_err_sp.DataSource = dt_input_err_sp
        Me.dgv_input_sl_sp.DataSource = dt_input_sl_sp
        ' Each helper gets its grid and table and no reader, then OC_Dt_To_Dgv is called. The same
        ' settings are repeated for all three grids.
        With Me.Class_Dgv_no_input_sp
            .T_Add_NO = True
            .T_Dgv = Me.DGV_no_input_sp
            .T_Dt = dt_no_input_sp
            .T_RowHeadersVisible = True
            .T_SQLreader = Nothing
            .OC_Dt_To_Dgv()
        End With
        With Me.Class_Dgv_input_err_sp
            .T_Add_NO = True
            .T_Dgv = Me.dgv_input_err_sp
            .T_Dt = dt_input_err_sp
            .T_RowHeadersVisible = True
            .T_SQLreader = Nothing
            .OC_Dt_To_Dgv()
        End With

        With Me.Class_Dgv_input_sl_sp
            .T_Add_NO = True
            .T_Dgv = Me.dgv_input_sl_sp
            .T_Dt = dt_input_sl_sp
            .T_RowHeadersVisible = True
            .T_SQLreader = Nothing
            .OC_Dt_To_Dgv()
        End With
        ' Hiding runs after the helpers, so it applies to the columns as they stand once the
        ' helpers have finished.
        With Me.DGV_no_input_sp
            .Columns("bkid").Visible = False
        End With

        With Me.dgv_input_err_sp
        End With
        With Me.dgv_input_sl_sp
            .Columns("bkid").Visible = False
            '这个P_Dgv_Col_Copy函数，会把字体对齐以及格式都复制了，连字号都复制了，不行
            .Columns("单据数量").Width = Me.dgv_input_err_sp.Columns("数量").Width
            .Columns("单据数量").DefaultCellStyle = Me.dgv_input_err_sp.Columns("数量").DefaultCellStyle

            .Columns("核对数量").Width = Me.dgv_input_err_sp.Columns("数量").Width
            .Columns("核对数量").DefaultCellStyle = Me.dgv_input_err_sp.Columns("数量").DefaultCellStyle

            .Columns("差值").Width = Me.dgv_input_err_sp.Columns("数量").Width
            .Columns("差值").DefaultCellStyle = Me.dgv_input_err_sp.Columns("数量").DefaultCellStyle
        End With
    End Sub

    ''' <summary>
    ''' Only the right button is handled. Control.MousePosition is in screen coordinates, which lets
    ''' the shared routine place its output at the cursor.
    ''' </summary>
    Private Sub DGV_no_input_sp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV_no_input_sp.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, Me.MousePosition, "")
        End If
    End Sub

    Private Sub dgv_input_err_sp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv_input_err_sp.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, Me.MousePosition, "")
        End If
    End Sub

    Private Sub dgv_input_sl_sp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv_input_sl_sp.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, Me.MousePosition, "")
        End If
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        ' Setting Cancel means a caller that opened this form with ShowDialog receives Cancel
        ' whichever way it closes.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnPrn_no_input_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn_no_input_sp.Click
        ' The second argument joins the form name and grid name, for example
        ' "frmdj_hd_report.DGV_no_input_sp" when the form keeps its class name. The third argument
        ' is the report title.
        Dim Obj As New frmprndgv(Me.DGV_no_input_sp, _
                                 Me.Name & "." & Me.DGV_no_input_sp.Name, _
                                 "缺少录入的商品", _
                                 "")
        ' The constructor may leave the form disposed, so it is shown only if still usable.
        ' Dispose is needed afterwards because a form shown modally is not disposed when it
        ' closes.
        If Obj Is Nothing OrElse Obj.IsDisposed = True Then Exit Sub
        Obj.ShowDialog()
        Obj.Dispose()
    End Sub

    Private Sub txtsx_no_input_sp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsx_no_input_sp.TextChanged
        With Me.DGV_no_input_sp
            ' Clearing the current cell first is required, because DataGridView throws if the row
            ' holding the current cell is made invisible.
            .CurrentCell = Nothing
            If txtsx_no_input_sp.Text = "" Then
                For Each rowx As DataGridViewRow In .Rows
                    rowx.Visible = True
                Next
            Else
                ' A row stays visible if any cell, once converted by OC_DbFiledVal_Ret_StrVal and
                ' non-empty, contains the typed text. For example, typing "12" keeps a row with
                ' "A120" and hides one whose cells are "B13" and "5". IndexOf ignores Option
                ' Compare Text, so the match is case-sensitive.
                For Each rowx As DataGridViewRow In .Rows
                    Dim blnx As Boolean = False
                    For indx As Integer = 0 To .Columns.Count - 1
                        Dim strx As String = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(rowx.Cells(indx).Value.ToString)
                        If strx <> "" Then
                            If strx.IndexOf(txtsx_no_input_sp.Text) >= 0 Then
                                blnx = True
                            End If
                        End If
                    Next
                    If blnx = True Then
                        rowx.Visible = True
                    Else
                        rowx.Visible = False
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same print flow as the first grid, but for the non-existent-product grid with its own title.
    ''' </summary>
    Private Sub BtnPrn_input_err_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn_input_err_sp.Click
        Dim Obj As New frmprndgv(Me.dgv_input_err_sp, _
                                 Me.Name & "." & Me.dgv_input_err_sp.Name, _
                                 "录入了不存在的商品", _
                                 "")
        If Obj Is Nothing OrElse Obj.IsDisposed = True Then Exit Sub
        Obj.ShowDialog()
        Obj.Dispose()
    End Sub

    Private Sub txtsx_input_err_sp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsx_input_err_sp.TextChanged
        With Me.dgv_input_err_sp
            ' Same filter as the first grid, applied to the error grid. The current cell is
            ' cleared for the same reason.
            .CurrentCell = Nothing
            If txtsx_input_err_sp.Text = "" Then
                For Each rowx As DataGridViewRow In .Rows
                    rowx.Visible = True
                Next
            Else
                For Each rowx As DataGridViewRow In .Rows
                    Dim blnx As Boolean = False
                    For indx As Integer = 0 To .Columns.Count - 1
                        Dim strx As String = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(rowx.Cells(indx).Value.ToString)
                        If strx <> "" Then
                            If strx.IndexOf(txtsx_input_err_sp.Text) >= 0 Then
                                blnx = True
                            End If
                        End If
                    Next
                    If blnx = True Then
                        rowx.Visible = True
                    Else
                        rowx.Visible = False
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same print flow again, for the quantity-mismatch grid.
    ''' </summary>
    Private Sub BtnPrn_input_sl_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn_input_sl_sp.Click
        Dim Obj As New frmprndgv(Me.dgv_input_sl_sp, _
                                 Me.Name & "." & Me.dgv_input_sl_sp.Name, _
                                 "数量不对等的商品", _
                                 "")
        If Obj Is Nothing OrElse Obj.IsDisposed = True Then Exit Sub
        Obj.ShowDialog()
        Obj.Dispose()
    End Sub

    Private Sub txtsx_input_sl_sp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsx_input_sl_sp.TextChanged
        With Me.dgv_input_sl_sp
            .CurrentCell = Nothing
            If txtsx_input_sl_sp.Text = "" Then
                For Each rowx As DataGridViewRow In .Rows
                    rowx.Visible = True
                Next
            Else
                ' Every column is scanned, including the hidden "bkid", so text that matches only
                ' that column still keeps the row visible.
                For Each rowx As DataGridViewRow In .Rows
                    Dim blnx As Boolean = False
                    For indx As Integer = 0 To .Columns.Count - 1
                        Dim strx As String = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(rowx.Cells(indx).Value.ToString)
                        If strx <> "" Then
                            If strx.IndexOf(txtsx_input_sl_sp.Text) >= 0 Then
                                blnx = True
                            End If
                        End If
                    Next
                    If blnx = True Then
                        rowx.Visible = True
                    Else
                        rowx.Visible = False
                    End If
                Next
            End If
        End With
    End Sub

End Class
