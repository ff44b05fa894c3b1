' Batch-edit menu actions for the member grid DGV, plus its right-click handling and a lunar date
' label. The batch handlers follow one order: DgvSelect_row_proc and check_val_pl must both return
' True, then a dialog collects the new value, then the rows are changed. Most of them finish by
' calling Find_hy(Cur_Find_Type, "") to reload the grid. Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg

Partial Public Class frmhyxx_find
    Inherits System.Windows.Forms.Form

    Private Sub 批量更改所属门店ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改所属门店ToolStripMenuItem.Click
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) = False Then Return
        If check_val_pl() = False Then Return

        Try
            Dim frmrewrite As New frmselect_lb
            frmrewrite.BtnLb_GEt.Visible = False
            frmrewrite.cmblb.DropDownStyle = ComboBoxStyle.DropDownList
            ' Fills the dialog's drop-down list with store names, and DropDownList style limits
            ' the choice to those entries.
            Fill_StoreName(frmrewrite.cmblb, True, False, True)
            If frmrewrite.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
            If LOA_Int_hy_sale_storename_use = 1 Then '0:检查关闭，1：开启时不检查，2：开启时检查
                ' This check runs only when the setting is 1. A store other than the current one
                ' or "所有门店" then stops the whole batch before any update.
                If frmrewrite.cmblb.Text <> OC_Curr_StoreName And frmrewrite.cmblb.Text <> "所有门店" Then
                    MessageBox.Show("系统要求:会员的归属门店是【" & OC_Curr_StoreName & "】或是【所有门店】才可以操作!")
                    Return
                End If
            End If
            ' Every row in the grid is updated, not just the highlighted ones. Doubling single
            ' quotes keeps the store name and card number inside their SQL string literals.
            For X = 0 To DGV.Rows.Count - 1
                CNmain.RunSql("update 会员信息 set 门店名称 =  '" & Replace(frmrewrite.cmblb.Text, "'", "''") & "' where 会员卡号='" & Replace(Convert.ToString(DGV.Rows(X).Cells("会员卡号").Value), "'", "''") & "'")
            Next
            ' The count is the grid's row count, not a count of rows the database reports as
            ' changed.
            MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个会员被更改", MsgBoxStyle.Information)
            ' Reloads the grid so it shows the new store names.
            Find_hy(Cur_Find_Type, "")
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only the right button is passed on, with the screen position of the mouse.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub 批量充值_从excel导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量充值_从excel导入ToolStripMenuItem.Click
        Try
            Dim frmselect As New frmhyxx_mult_cz_from_excel(True)
            ' If the new form is already disposed, nothing is shown.
            If frmselect Is Nothing OrElse frmselect.IsDisposed Then Return
            If frmselect.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The grid is reloaded only when the import dialog returns OK.
                Find_hy(Cur_Find_Type, "")
            End If
        Catch ex As Exception
            MessageBox.Show("批量充值失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 批量更改消费设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改消费设置ToolStripMenuItem.Click
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) = False Then Return
        If check_val_pl() = False Then Return
        Dim frmselect As New frmhyxx_chg_xfsz(DGV)
        If frmselect Is Nothing OrElse frmselect.IsDisposed Then Return
        ' No reload follows this dialog, so the grid keeps its old values until the next search.
        frmselect.ShowDialog()
    End Sub

    Private Sub 批量更改会员的限购商品ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改会员的限购商品ToolStripMenuItem.Click
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) = False Then Return
        If check_val_pl() = False Then Return
        Dim frmselect As New frmhyxx_chg_spxg(DGV)
        If frmselect Is Nothing OrElse frmselect.IsDisposed Then Return
        frmselect.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves all four month/day inputs, so changing any of them rebuilds the label
    ''' from all four values.
    ''' </summary>
    Private Sub NUDsr_month_start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDsr_day_start.ValueChanged, NUDsr_month_start.ValueChanged, NUDsr_month_end.ValueChanged, NUDsr_day_end.ValueChanged
        Dim hy As New Class_hy
        Dim nowdt, nowdt_end As Date
        nowdt = Now
        nowdt_end = Now
        ' If either month/day pair fails cov_date, the method returns early and the label keeps
        ' its last text.
        If cov_date(CInt(NUDsr_month_start.Value), CInt(NUDsr_day_start.Value), nowdt, False) = False Then Return
        If cov_date(CInt(NUDsr_month_end.Value), CInt(NUDsr_day_end.Value), nowdt_end, False) = False Then Return
        Dim yl1_m, yl1_d, yl2_m, yl2_d As Integer
        yl1_m = 0
        yl1_d = 0
        yl2_m = 0
        yl2_d = 0
        hy.get_yl_from_yl(nowdt, yl1_m, yl1_d)
        hy.get_yl_from_yl(nowdt_end, yl2_m, yl2_d)
        ' "00" formatting pads to two digits: month 3 and day 5 show as "03月05".
        lbrqlx_yinl_text.Text = "既 :【农历】从 " & yl1_m.ToString("00") & "月" & yl1_d.ToString("00") & " 到 " & yl2_m.ToString("00") & "月" & yl2_d.ToString("00")
    End Sub

    Private Sub 批量更改年级ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改年级ToolStripMenuItem.Click
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) = False Then Return
        If check_val_pl() = False Then Return
        Dim frmselect As New frmhyxx_chg_nj(DGV)
        If frmselect Is Nothing OrElse frmselect.IsDisposed Then Return
        frmselect.ShowDialog()
        ' The grid is reloaded whatever the grade dialog returned.
        Find_hy(Cur_Find_Type, "")
    End Sub


    Private Sub 批量更改推荐人ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改推荐人ToolStripMenuItem5.Click
        Dim frm As frmhyxx_GetHykh
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) = False Then Return
        If check_val_pl() = False Then Return

        frm = New frmhyxx_GetHykh(False, "存入", False, True)
        ' Clears the card number box so no earlier value is submitted again.
        frm.txthykh.Text = ""
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim pt_hykh As String = frm.txthykh.Text
            Dim cur_hykh As String
            Try
                ' Every grid row gets the same referrer card number, and the quotes in both values
                ' are doubled for the SQL literal.
                For X = 0 To DGV.Rows.Count - 1
                    cur_hykh = DGV.Rows(X).Cells("会员卡号").Value
                    CNmain.RunSql("update 会员信息 set 推荐人 =  '" & Replace(pt_hykh, "'", "''") & "'  where 会员卡号='" & Replace(cur_hykh, "'", "''") & "'")
                Next
                ' One log entry records the whole batch with the new referrer's card number,
                ' written only after every update has run.
                Sysrec_Add(Now, OC_Curr_Gh, "批量更改会员的推荐人,新推荐人卡号=" & pt_hykh)
                MsgBox("操作完成！" & vbCrLf & "共有:" & DGV.Rows.Count.ToString & " 个会员被更改", MsgBoxStyle.Information)
                Find_hy(Cur_Find_Type, "")
            Catch ex As Exception
                MessageBox.Show("更改会员的推荐人失败！" & vbCrLf & ex.Message)
            End Try
        End If
    End Sub

    Private Sub 批量更改会员卡号ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改会员卡号ToolStripMenuItem.Click
        If DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) = False Then Return
        If check_val_pl() = False Then Return
        Dim frmselect As New frmhyxx_chg_hykh(DGV)
        If frmselect Is Nothing OrElse frmselect.IsDisposed Then Return
        frmselect.ShowDialog()
        ' The grid is reloaded however the card number dialog was closed, so it reflects any
        ' changed card numbers.
        Find_hy(Cur_Find_Type, "")
    End Sub
End Class
