' Tool-menu handlers for the frmhyxx_find search form. Each batch handler runs the same gates
' (DgvSelect_row_proc, then check_val_pl), asks for a value in a small dialog, and applies it to
' every row now in DGV, keyed by that row's 会员卡号 cell. The change goes through cnmain.RunSql
' UPDATE statements or Class_hy methods, and then Find_hy reruns the search with the saved
' Cur_Find_Type. Import handlers call Class_hy and then rebuild CmbLb and TVLB, keeping the
' earlier selection. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyProg.Mdl_Excel操作
Imports WindowsApplication1.My_Odbc
Imports System.Data.OleDb
Imports WindowsApplication1.My_class.Printer
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.My_class
Imports WindowsApplication1.My_UserControl

Partial Public Class frmhyxx_find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the key passed to frmDgvMenu from the form name, the grid name and the current
    ''' cmbdisp_mode text, joined by dots. For example, mode text "A" gives "frmhyxx_find.DGV.A", so
    ''' each display mode gets its own key.
    ''' </summary>
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name & "." & cmbdisp_mode.Text
    End Function

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim frm_DgvMenu As WindowsApplication1.frmDgvMenu
        frm_DgvMenu = New WindowsApplication1.frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        If frm_DgvMenu Is Nothing OrElse frm_DgvMenu.IsDisposed Then Exit Sub
        ' Places the dialog at the cursor in screen coordinates, and disposes it once the modal
        ' call returns.
        frm_DgvMenu.Left = MousePosition.X
        frm_DgvMenu.Top = MousePosition.Y
        frm_DgvMenu.ShowDialog()
        frm_DgvMenu.Dispose()
    End Sub

    Private Sub btnadd_mult_Click(sender As Object, e As EventArgs) Handles btnadd_mult.Click
        Dim frm_add As New frmhyxx_add_mult
        If frm_add Is Nothing OrElse frm_add.IsDisposed Then Exit Sub
        ' Only an OK result reruns the last search so the new rows can appear; any other result
        ' just disposes the dialog.
        If (frm_add.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Find_hy(Cur_Find_Type, "")
        End If
        frm_add.Dispose()
    End Sub

    ''' <summary>
    ''' One KeyDown handler for all the search inputs. Enter starts a search, and any other key is
    ''' passed to Proc_Cmb_Key.
    ''' </summary>
    Private Sub txthykh_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NUDsr_day_start.KeyDown, NUDsr_month_start.KeyDown, txtzjh.KeyDown, txthykh.KeyDown, CmbLb.KeyDown, TxTxm.KeyDown, txtdz.KeyDown, txtdh.KeyDown, txtsj.KeyDown, chkfindsr.KeyDown, chkcreat_rq.KeyDown, DTPcreat_rq1.KeyDown, DTPcreat_rq2.KeyDown, NUDsr_month_end.KeyDown, NUDsr_day_end.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty TextBox or ComboBox hands Enter to Proc_Cmb_Key instead of searching.
            ' sender is typed Object, so .text and .focus are late-bound calls.
            If (TypeOf sender Is TextBox Or TypeOf sender Is ComboBox) Then
                If sender.text = "" Then
                    Proc_Cmb_Key(Me, sender, e)
                    Exit Sub
                End If
            End If

            ' Enter sets Cur_Find_Type to "sql", so later refreshes from the batch actions repeat
            ' this kind of query.
            Cur_Find_Type = "sql"
            Find_hy(Cur_Find_Type, "")
            If DGV.DataSource IsNot Nothing Then
                ' Focus moves to the grid only when it has more than one row. With one row, zero
                ' rows or no DataSource, focus goes back to the control that raised Enter.
                If DGV.Rows.Count > 1 Then
                    DGV.Focus()
                Else
                    sender.focus()
                End If
            Else
                sender.focus()
            End If
        Else
            ' Exceptions from Proc_Cmb_Key for keys other than Enter are caught and ignored, so
            ' typing never shows an error.
            Try
                If e.KeyCode <> Keys.Enter Then
                    Proc_Cmb_Key(Me, sender, e)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub btntool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntool.Click
        Me.ContextMenuStripTool.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 批量更改折扣ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改折扣ToolStripMenuItem.Click
        ' The first gate: a False result cancels the action before check_val_pl is consulted. Each
        ' batch change handler below opens with these same two checks.
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Dim frm1 As frmselect_zk

        frm1 = New frmselect_zk

        ' Cancel exits without touching the database; any other result applies the entered
        ' discount.
        If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
            frm1.Dispose()
            Exit Sub
        End If
        Try
            ' One UPDATE runs per grid row, with no transaction around them. txtzk goes through
            ' CDec and is inserted unquoted, so a non-numeric entry throws on the first row and
            ' ends in the Catch. An exception partway through leaves earlier rows already updated.
            ' Apostrophes in the card number are doubled.
            For i As Integer = 0 To DGV.Rows.Count - 1
                cnmain.RunSql("update 会员信息 set 折扣=" & CDec(frm1.txtzk.Text) & " where 会员卡号='" & Replace(Convert.ToString(DGV.Rows(i).Cells("会员卡号").Value), "'", "''") & "'")
            Next
            ' The reported count is DGV.Rows.Count, the number of rows looped over, not the number
            ' of rows the UPDATEs matched.
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
        frm1.Dispose()
    End Sub

    Private Sub 批量更改类别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量更改类别ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Try
            Using frm1 As New frmselect_lb
            ' If Set_Window_Work_State returns False, the selector is never shown and nothing
            ' changes.
            If (frm1.Set_Window_Work_State("会员") = False) Then
                frm1.Dispose()
                Exit Sub
            End If
            If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' The chosen category text is quoted with apostrophes doubled. The loop is per row
                ' and has no transaction, like the discount change.
                cnmain.RunSql("update 会员信息 set 会员类别='" & Replace(frm1.cmblb.Text, "'", "''") & "' where 会员卡号='" & Replace(Convert.ToString(DGV.Rows(i).Cells("会员卡号").Value), "'", "''") & "'")
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
            End Using
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 批理更改状态ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批理更改状态ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Try
            Using frm1 As New frmselect_zt

            ' Limits the choice to exactly two items. The chosen text becomes a bracketed column
            ' name, with any ] doubled.
            frm1.cmbzt.Items.Clear()
            frm1.cmbzt.Items.Add("停用")
            frm1.cmbzt.Items.Add("不享受优惠")
            If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            For i As Integer = 0 To DGV.Rows.Count - 1
                ' opttrue selects the value written. IIf returns an Object, which concatenates as
                ' the text True or False in the statement.
                cnmain.RunSql("update 会员信息 set [" & Replace(frm1.cmbzt.Text, "]", "]]") & "] =  " & IIf(frm1.opttrue.Checked, True, False) & " where 会员卡号='" & Replace(Convert.ToString(DGV.Rows(i).Cells("会员卡号").Value), "'", "''") & "'")
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
            End Using
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 批量增加积分ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量增加积分ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Using frm1 As New frmSelect_hyjf
        ' Presets the remark that each Jf_Add_Dec call below receives.
        frm1.cmbdjbz.Text = "批量增加积分"

        If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Try
            Dim ClsHy As New Class_hy
            Dim jf As Decimal
            For i As Integer = 0 To DGV.Rows.Count - 1
                jf = 0
                ' Fixed mode takes txtjfds as is. Percentage mode multiplies HY_Read_knye by
                ' nudczbfb/100 and floors the result. For example, 250.00 at 15% gives 37.5,
                ' floored to 37; a negative result floors away from zero.
                If frm1.optczjf.Checked Then
                    jf = CDec(frm1.txtjfds.Text)
                Else
                    jf = ClsHy.HY_Read_knye(DGV.Rows(i).Cells("会员卡号").Value) * frm1.nudczbfb.Value / 100
                    jf = Math.Floor(jf)
                End If
                ' Each card gets its own Jf_Add_Dec call of type AddJf, with Now evaluated again
                ' for every row.
                ClsHy.Jf_Add_Dec(DGV.Rows(i).Cells("会员卡号").Value, jf, Now, Class_hy.Jf_Add_Dec_Ywlx.AddJf, frm1.cmbdjbz.Text, True)
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
        End Using
    End Sub

    Private Sub 批量修改允许消费上限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量修改允许消费上限ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Dim frm1 = New frmhyxx_Chg_Tzje

        If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Try
            Dim ClsHy As New Class_hy
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' The same per-row UPDATE pattern as the discount change, writing CDec(txttzje)
                ' into 允许透支消费上限.
                cnmain.RunSql("update 会员信息 set 允许透支消费上限 =" & CDec(frm1.txttzje.Text) & " where 会员卡号='" & Replace(Convert.ToString(DGV.Rows(i).Cells("会员卡号").Value), "'", "''") & "'")
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub


    Private Sub 批量使用积分ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量使用积分ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Try
            Using frm1 As New frmSelect_hyjf
            ' Hiding the percentage option and its panel leaves only the fixed amount from
            ' txtjfds.
            frm1.optczbfb.Visible = False
            frm1.Panczbfb.Visible = False
            frm1.Text = "批量使用积分"
            frm1.cmbdjbz.Text = "批量使用积分"

            If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Dim ClsHy As New Class_hy
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' The amount is negated before Jf_Add_Dec with UseJf; for example, 100 entered is
                ' passed as -100.
                ClsHy.Jf_Add_Dec(DGV.Rows(i).Cells("会员卡号").Value, CDec(frm1.txtjfds.Text) * -1, Now, Class_hy.Jf_Add_Dec_Ywlx.UseJf, frm1.cmbdjbz.Text, True)
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
            End Using
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 批量使用积分积分全部置0ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量使用积分积分全部置0ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Try
            Using frm1 As New frmSelect_hyjf
            ' panjf is hidden because the amount comes from each card's own usable points, not
            ' from user input.
            frm1.panjf.Visible = False
            frm1.Text = "批量使用积分-积分全部置0"
            frm1.cmbdjbz.Text = "批量使用积分-积分全部置0"

            If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Dim ClsHy As New Class_hy, jf As Decimal
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' HY_Read_jf_kyuse gives the usable points for each card. A result of zero or
                ' Con_NotVal skips the card; otherwise the whole amount is passed negated, so 80
                ' is sent as -80.
                jf = ClsHy.HY_Read_jf_kyuse(DGV.Rows(i).Cells("会员卡号").Value)
                If Not (jf = 0 Or jf = Con_NotVal) Then
                    ClsHy.Jf_Add_Dec(DGV.Rows(i).Cells("会员卡号").Value, jf * -1, Now, Class_hy.Jf_Add_Dec_Ywlx.UseJf, frm1.cmbdjbz.Text, True)
                End If
            Next
            ' The count still includes cards skipped for having zero or Con_NotVal points.
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
            End Using
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 批量撤消使用积分ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量撤消使用积分ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        If Not check_val_pl() Then Exit Sub
        Try
            Using frm1 As New frmSelect_hyjf
            frm1.optczbfb.Visible = False
            frm1.Panczbfb.Visible = False
            frm1.Text = "批量撤消使用积分"
            frm1.cmbdjbz.Text = "批量撤消使用积分"

            If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Dim ClsHy As New Class_hy
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' The amount is passed positive with CancelUseJf, the opposite sign from the
                ' batch-use action.
                ClsHy.Jf_Add_Dec(DGV.Rows(i).Cells("会员卡号").Value, CDec(frm1.txtjfds.Text), Now, Class_hy.Jf_Add_Dec_Ywlx.CancelUseJf, frm1.cmbdjbz.Text, True)
            Next
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被更改", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
            End Using
        Catch ex As Exception
            MessageBox.Show("更改失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub 从excel文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从excel文件导入ToolStripMenuItem.Click
        Dim ClsHy As New Class_hy

        ' A return of -1 from 从文件导入会员 leaves the category lists alone; any other return reloads
        ' them through Re_Read_hylb.
        If ClsHy.从文件导入会员("Excel", True) = -1 Then
            Exit Sub
        End If
        Re_Read_hylb()
    End Sub

    Private Sub 从mdb文件导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 从mdb文件导入ToolStripMenuItem.Click
        Dim ClsHy As New Class_hy
        ' The same flow as the Excel import, with "mdb" as the source kind.
        If ClsHy.从文件导入会员("mdb", True) = -1 Then
            Exit Sub
        End If
        Re_Read_hylb()
    End Sub

    ''' <summary>
    ''' Reloads 会员类别 system values, then refills CmbLb and reloads TVLB while keeping each selection
    ''' the user had.
    ''' </summary>
    Private Sub Re_Read_hylb()
        Mdl_填充.SysVal_read("会员类别")
        ' Captured before Fill_hylb repopulates the combo. The text is restored only if
        ' Check_arr_samp_strval finds it in SysVal_Hylb_name.
        Dim tmp_Text As String = CmbLb.Text
        Fill_hylb(CmbLb)
        If Check_arr_samp_strval(SysVal_Hylb_name, tmp_Text) Then
            CmbLb.Text = tmp_Text
        End If
        ' The tree node is reselected by its text. An empty string is passed when no node was
        ' selected.
        If TVLB.SelectedNode Is Nothing Then
            tmp_Text = ""
        Else
            tmp_Text = TVLB.SelectedNode.Text
        End If
        OC_Treeview_Load_hylb(Me.TVLB)
        OC_Treeview_Select_Text(Me.TVLB, tmp_Text)
    End Sub

    Private Sub 导出为mdb文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出为mdb文件ToolStripMenuItem.Click
        If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
            Exit Sub
        End If
        ' cont starts at -1, and ReDim Preserve grows str_M by one slot per row, so n rows give n
        ' elements. With no rows, cont stays -1 and the export is refused.
        Dim cont As Integer = -1
        Dim str_M(0) As String
        For i As Integer = 0 To DGV.Rows.Count - 1
            cont = cont + 1
            ReDim Preserve str_M(cont)
            str_M(cont) = DGV.Rows(i).Cells("会员卡号").Value
        Next
        If cont = -1 Then
            MessageBox.Show("没有符合条件的会员需要导出！")
            Exit Sub
        End If
        Dim ClsHy As New Class_hy

        ClsHy.导出会员到MDB(str_M, True)
    End Sub

    Private Sub 导出为excel文件ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 导出为excel文件ToolStripMenuItem.Click
        ' Reuses the print button handler, with Me as the sender and Nothing for the event
        ' arguments.
        BtnPrn_Click(Me, Nothing)
    End Sub

    Private Sub btnstate_Click(sender As Object, e As EventArgs) Handles btnstate.Click
        Disp_State_Flag = Not Disp_State_Flag
    End Sub

    ''' <summary>
    ''' The setter shows or hides Pan_state and resizes Pan_find to fit. When shown, Pan_find ends
    ''' 10 pixels below Pan_state: Top 40 and Height 60 give 110. When hidden, it ends 20 pixels
    ''' below btnstate, and the arrow glyph flips.
    ''' </summary>
    Property Disp_State_Flag() As Boolean
        Get
            Return _Disp_State_Flag
        End Get
        Set(value As Boolean)
            _Disp_State_Flag = value
            Pan_state.Visible = _Disp_State_Flag
            If Pan_state.Visible Then
                btnstate.Text = "▲"
                Pan_find.Height = Pan_state.Top + Pan_state.Height + 10
            Else
                btnstate.Text = "▼"
                Pan_find.Height = btnstate.Top + btnstate.Height + 20
            End If
        End Set
    End Property


    ''' <summary>
    ''' Unlike the other batch actions, this one runs inside a transaction. tran_flag is True from
    ''' BeginTransaction until Commit, and Finally rolls back while it is still set, which covers
    ''' both exceptions and early exits.
    ''' </summary>
    Private Sub 批量充值ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批量充值ToolStripMenuItem.Click
        Dim ClsHy As New Class_hy
        Dim tran_flag As Boolean = False
        Try
            If Not DgvSelect.DgvSelect.DgvSelect_row_proc(DGV, "会员", "会员卡号", True) Then
                Exit Sub
            End If
            If Not check_val_pl() Then Exit Sub
            Using frm1 As New frmhyxx_mult_cz(True)
            If frm1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
            cnmain.BeginTransaction()
            tran_flag = True
            For i As Integer = 0 To DGV.Rows.Count - 1
                ' HYCZD is one record shared by every card. Each field is reassigned for every
                ' row, and djbh is cleared each time.
                ClsHy.HYCZD.djbh = ""
                ClsHy.HYCZD.rq = frm1.DTPrq.Value
                ClsHy.HYCZD.hykh = DGV.Rows(i).Cells("会员卡号").Value
                If frm1.optczje.Checked Then
                    ClsHy.HYCZD.Czje = CDec(frm1.txtczje.Text)
                    ClsHy.HYCZD.Zsje = CDec(frm1.txtzsje.Text)
                Else
                    ' Percentage mode multiplies the balance by nudczbfb/100 and formats it to two
                    ' decimals before parsing it back. For example, 123.456 at 10% gives 12.3456,
                    ' which becomes "12.35". Zsje is zero in this mode.
                    Dim czje As Decimal = ClsHy.HY_Read_knye(ClsHy.HYCZD.hykh) * frm1.nudczbfb.Value / 100
                    czje = OC_DbFiledVal_Ret_DecimalVal(czje.ToString("0.00"))
                    ClsHy.HYCZD.Czje = czje
                    ClsHy.HYCZD.Zsje = 0
                End If
                ClsHy.HYCZD.Jsfs = frm1.cmbjsfs.Text
                ClsHy.HYCZD.ye = 0
                ClsHy.HYCZD.jsr = frm1.cmbjsr.Text
                ClsHy.HYCZD.zdr = OC_Curr_Gh
                ClsHy.HYCZD.bz = frm1.cmbdjbz.Text
                ClsHy.HYCZD.StoreName = OC_Curr_StoreName
                ClsHy.HYCZD.Jqbh = OC_Curr_jqbh

                ' An empty return from Hy_CZ ends the handler without Commit. tran_flag is still
                ' True, so Finally rolls back every card charged so far.
                If ClsHy.Hy_CZ(ClsHy.HYCZD, True, True) = "" Then
                    Exit Sub
                End If
            Next
            ' Clearing tran_flag right after Commit stops Finally from rolling back the committed
            ' work.
            cnmain.Commit()
            tran_flag = False
            MsgBox("操作完成！" & vbCrLf & "共有:" & CStr(DGV.Rows.Count) & " 个会员被充值", MsgBoxStyle.Information)
            Find_hy(Cur_Find_Type, "")
            End Using
        Catch ex As Exception
            MessageBox.Show("批量充值失败！" & vbCrLf & ex.Message)
        Finally
            If tran_flag Then cnmain.Rollback()
        End Try
    End Sub


    Private Sub frmhyxx_find_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus goes to the card-number box only when it is visible, because focusing a hidden
        ' control has no effect.
        If txthykh.Visible Then txthykh.Focus()
    End Sub

    Private Sub 补卡换卡ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 补卡换卡ToolStripMenuItem.Click
        ' Shown modally and disposed after it closes; the grid is not refreshed afterwards.
        Dim frm_bk_hk As New Frmhyxx_bk_hk(True)
        If frm_bk_hk Is Nothing OrElse frm_bk_hk.IsDisposed Then Exit Sub
        frm_bk_hk.ShowDialog()
        frm_bk_hk.Dispose()
    End Sub

End Class
