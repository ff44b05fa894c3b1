' Handles the customer form's delete action, the total-amount field, the per-customer report and
' sales windows, and a sales detail query for the selected customer over a date range. Most
' handlers take the customer code from Txtbh and pass it on to another form or routine. Each
' report menu item creates its form, shows it, sets its customer and then runs its query, in that
' order. Find_sp queries the stock movement table, adds sequence, gross profit and margin columns,
' and hands the table to a grid helper that appends a total row. Option Compare Text makes string
' comparisons here, such as Txtbh.Text = "", case-insensitive.
Option Compare Text

Imports WindowsApplication1.MyProg

Partial Public Class frmkh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Finally block also runs on the early Exit Sub paths inside Try. So the cursor, the focus
    ''' and Disa_Focus_Flag are reset whether the user cancels, the delete fails or it succeeds.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Try
            If Txtbh.Text = "" Then
                MsgBox("请先选取一个客户！")
                Exit Sub
            End If
            If MsgBox("您确认要删除客户:" & Txtbh.Text & "吗？", vbYesNo) = vbNo Then
                Exit Sub
            End If
            ' KH_Del takes an array of codes, so the single selected code is wrapped in a
            ' one-element array.
            Dim Bh_Del(0) As String
            Bh_Del(0) = Txtbh.Text
            ' Fields are cleared only when KH_Del reports success; a False result leaves the form
            ' unchanged with no message.
            If Kh.KH_Del(Bh_Del) = True Then
                MsgBox("客户已被删除！")
                Call Clear_Val()
            End If
        Catch ex As Exception
            MsgBox("删除客户出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            Txtbh.Focus()
            Disa_Focus_Flag = True
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the field, the text is normalised to the LOA_Str_dj_xsd format. Non-numeric text
    ''' such as "abc" becomes zero in that format. The step is skipped when the box is read-only.
    ''' </summary>
    Private Sub txtzje_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtzje.LostFocus
        If txtzje.ReadOnly = True Then Exit Sub
        If Not IsNumeric(txtzje.Text) Then
            txtzje.Text = 0.ToString(LOA_Str_dj_xsd)
        Else
            txtzje.Text = CDec(txtzje.Text).ToString(LOA_Str_dj_xsd)
        End If
        txtzyis.Text = txtzje.Text
    End Sub

    ''' <summary>
    ''' Keeps txtzyis equal to txtzje on every change, including the reformatting done in LostFocus.
    ''' </summary>
    Private Sub txtzje_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtzje.TextChanged
        txtzyis.Text = txtzje.Text
    End Sub

    Private Sub btnGet_spbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet_spbh.Click
        ' The new customer code is derived from the category text currently in CmbLb.
        Txtbh.Text = Kh.Get_KH_New_khbh(CmbLb.Text)
    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("客户信息")
    End Sub

    Private Sub MnuReport_khyszb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_khyszb.Click

        ' An empty customer code would give a report with no customer, so the report is not
        ' opened.
        If Txtbh.Text = "" Then
            MessageBox.Show("客户编号为空，请先录入！")
            Exit Sub
        End If

        Dim frmreport_kh_yszb As frmreport_khyszb = New frmreport_khyszb()
        ' Exits without showing anything if the new form is already disposed.
        If frmreport_kh_yszb Is Nothing OrElse frmreport_kh_yszb.IsDisposed = True Then
            Exit Sub
        End If
        ' The form is shown first, then given the customer code, then told to query, so the query
        ' runs with the code just set.
        frmreport_kh_yszb.Show()
        frmreport_kh_yszb.Uc_kh1.SetBh(Txtbh.Text)
        frmreport_kh_yszb.Find_sp()

    End Sub

    Private Sub MnuReport_skd_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_Skd_Find.Click

        If Txtbh.Text = "" Then
            MessageBox.Show("客户编号为空，请先录入！")
            Exit Sub
        End If
        Dim frmreport_skdfind As frmsk_find = New frmsk_find()
        If frmreport_skdfind Is Nothing OrElse frmreport_skdfind.IsDisposed = True Then
            Exit Sub
        End If
        frmreport_skdfind.Show()
        frmreport_skdfind.Uc_kh1.SetBh(Txtbh.Text)
        frmreport_skdfind.Find_sp()
    End Sub

    Private Sub MnuReport_SpSaleHz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_SpSaleHz.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("客户编号为空，请先录入！")
            Exit Sub
        End If
        Dim frmreport_spxshzb As frmreport_spxshzb = New frmreport_spxshzb()
        If frmreport_spxshzb Is Nothing OrElse frmreport_spxshzb.IsDisposed = True Then
            Exit Sub
        End If
        frmreport_spxshzb.Show()
        frmreport_spxshzb.Uc_kh1.SetBh(Txtbh.Text)
        frmreport_spxshzb.Find_sp()
    End Sub

    Private Sub MnuReport_khjehz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_Khjehz.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("客户编号为空，请先录入！")
            Exit Sub
        End If
        Dim frmreport_khxshzb As frmreport_khxshzb = New frmreport_khxshzb()
        If frmreport_khxshzb Is Nothing OrElse frmreport_khxshzb.IsDisposed = True Then
            Exit Sub
        End If
        frmreport_khxshzb.Show()
        frmreport_khxshzb.Uc_kh1.SetBh(Txtbh.Text)
        frmreport_khxshzb.Find_sp()
    End Sub

    Private Sub MnuReport_SaleSpQd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_SaleSpQd.Click
        If Txtbh.Text = "" Then
            MessageBox.Show("客户编号为空，请先录入！")
            Exit Sub
        End If
        Dim frmreport_khsp As frmreport_khsp = New frmreport_khsp()
        If frmreport_khsp Is Nothing OrElse frmreport_khsp.IsDisposed = True Then
            Exit Sub
        End If
        frmreport_khsp.Show()
        frmreport_khsp.Uc_kh1.SetBh(Txtbh.Text)
        ' Unlike the other report handlers, this one runs Find_sp_mx rather than Find_sp.
        frmreport_khsp.Find_sp_mx()
    End Sub

    Private Sub BtnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReport.Click
        ' Opens the report menu at the current mouse position.
        MnuReport.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 销售预收ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 预收ToolStripMenuItem.Click
        ' These sales menu items pass the code without an empty check, so an empty code is handed
        ' on as is.
        Creat_New_Windows_Xsys(Txtbh.Text)
    End Sub

    Private Sub 销售收款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收款ToolStripMenuItem.Click
        Creat_New_Windows_Xssk(Txtbh.Text)
    End Sub

    Private Sub 批发销售ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 批发销售ToolStripMenuItem.Click
        Creat_New_Windows_pf_xs(Txtbh.Text)
    End Sub

    Private Sub 批发退货ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退货ToolStripMenuItem.Click
        Creat_New_Windows_pf_th(Txtbh.Text)
    End Sub

    Private Sub 差价调整ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 差价调整ToolStripMenuItem.Click
        Creat_New_Windows_pf_tk(Txtbh.Text)
    End Sub

    Private Sub BtnSale_Js_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSale_Js.Click
        MnuSale.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The key Me.Name & "." & DGV.Name matches the T_table_Name that Find_sp gives the grid
        ' helper. The date range is passed as header text.
        Dim frmprndgv As New frmprndgv(Me.DGV, Me.Name & "." & DGV.Name, "商品销售明细表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If frmprndgv Is Nothing OrElse frmprndgv.IsDisposed = True Then
            Exit Sub
        End If
        frmprndgv.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frmprndgv.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    Public Overloads Sub Find_sp()
        If Txtbh.Text = "" Then
            MessageBox.Show("请先选择一个客户！")
            Exit Sub
        End If
        ' The grid is unbound before the query, so a failed query leaves it empty rather than
        ' showing the previous customer.
        DGV.DataSource = Nothing
        Dim SumCol_Text As String = "品名"
        ' These columns are totalled into the sum row, and 品名 carries that row's label. 毛利率 is
        ' left out because a margin cannot be added up.
        Dim SumCol_HjCols As String() = {"数量", "销售金额", "销售成本", "销售毛利"}
        Dim oleDr As OleDb.OleDbDataReader = Nothing
        Dim dt As New DataTable
        Dim frdgnw As New Class_SQLRD_DT_DGV

        Dim DJ_type As String = ""

        Me.Cursor = Cursors.WaitCursor
        Try

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            ' Quantity, amount and cost are multiplied by -1, so a stored 数量 of -5 is reported as
            ' 5.
            Dim sqlstr As String = "select mx.业务,mx.日期,mx.单位名称 as 客户名称,mx.单据编号,mx.bkid,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[单位],mx.单价,mx.数量*-1 as 数量,mx.金额*-1 as 销售金额,mx.仓库,mx.成本金额*-1 as 销售成本"
            sqlstr += " from  库存动态表 as mx  left join bookinfo  on mx.bkid=bookinfo.bkid"
            sqlstr += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' Single quotes are doubled so that a code like O'K stays inside the literal as
            ' 'O''K'.
            sqlstr += " and mx.单位编号 ='" & Txtbh.Text.Replace("'", "''") & "'"
            ' Only rows whose 业务 is one of these three document types are kept.
            sqlstr += " and 业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "','" & YwDj_Type.Lsd & "')"
            Dim sqlstr1 As String = sqlstr
            sqlstr1 += " order by mx.日期,mx.单据编号 "

            CNmain.RunSql(sqlstr1, oleDr)

            dt = New DataTable
            ' Load reads the whole reader. The reader itself is closed in Finally.
            dt.Load(oleDr)
            ' 序号 is inserted at position 0 so it shows first. The two computed columns are
            ' appended at the end.
            dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            dt.Columns.Add("销售毛利", GetType(Decimal))
            dt.Columns.Add("毛利率", GetType(Decimal))
            Dim n As Integer = DateDiff(DateInterval.Day, DTPrq1.Value, DTPrq2.Value) + 1
            For nrow As Integer = 0 To dt.Rows.Count - 1
                dt.Rows(nrow).Item("序号") = nrow + 1
                ' Profit is amount minus cost, and margin comes from Cmp_Mll(amount, profit). For
                ' example, amount 100 and cost 70 give profit 30.
                dt.Rows(nrow).Item("销售毛利") = dt.Rows(nrow).Item("销售金额") - dt.Rows(nrow).Item("销售成本")
                dt.Rows(nrow).Item("毛利率") = Cmp_Mll(dt.Rows(nrow).Item("销售金额"), dt.Rows(nrow).Item("销售毛利"))
            Next
            frdgnw.T_Dt = dt
            frdgnw.T_Dgv = Me.DGV
            frdgnw.T_Sumcol_Text = SumCol_Text
            frdgnw.T_Sumcol_hjcols = SumCol_HjCols
            frdgnw.T_Add_NO = True
            frdgnw.T_RowHeadersVisible = False
            frdgnw.T_table_Name = Me.Name & "." & DGV.Name
            ' The total row is added to the DataTable before binding, so it ends up as the grid's
            ' last row.
            frdgnw.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            frdgnw.OC_Dt_To_Dgv()
            ' The last row's margin is recomputed from the summed amount and profit. For example,
            ' rows of 100/30 and 50/5 give totals of 150/35, and the margin is taken from those
            ' totals.
            Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售金额").Value, Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售毛利").Value)
            ' Runs after binding because it acts on the grid's columns.
            Call Check_Qx()
        Catch ex As Exception
            ' The prompt is closed before the error box so it does not stay over the message.
            ' Finally closes it again.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' oleDr is still Nothing if RunSql failed before returning a reader.
            If Not IsNothing(oleDr) Then
                oleDr.Close()
            End If

            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        ' Applies Set_DGV_YgQx to the cost, profit and margin columns, with an empty second list.
        Set_DGV_YgQx(Me.DGV, {"销售成本", "销售毛利", "毛利率"}, New String() {})
    End Sub

    Private Sub 表格设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表格设置ToolStripMenuItem.Click
        ' The grid settings dialog opens modally at the mouse position and is disposed after it
        ' closes.
        Dim frmdgvset As frmDgvMenu = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        frmdgvset.Left = MousePosition.X
        frmdgvset.Top = MousePosition.Y
        frmdgvset.ShowDialog()
        frmdgvset.Dispose()
    End Sub

    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Dim Bh As String = ""
        Dim Ywlx As String = ""
        ' CurrentRow is Nothing when the grid has no selectable row, such as before any query.
        If IsNothing(Me.DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            ' The document is opened by its business type and number, both taken from the current
            ' row.
            Bh = Me.DGV.CurrentRow.Cells("单据编号").Value.ToString
            Ywlx = Me.DGV.CurrentRow.Cells("业务").Value.ToString
            Look_YWDJ(Ywlx, Bh, False, False)
        End If

    End Sub

    Private Sub btnselectfhfs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectfhfs.Click
        ' An empty result from Select_info leaves the combo box as it was.
        Dim rslt As String = Select_info("发货方式")
        If rslt <> "" Then
            cmbfhfs.Text = rslt
        End If

    End Sub

    Private Sub btnselectjyfw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectjyfw.Click
        Dim rslt As String = Select_info("经营范围")
        If rslt <> "" Then
            cmbjyfw.Text = rslt
        End If
    End Sub

    Private Sub btnselectxydj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectxydj.Click
        Dim rslt As String = Select_info("信用等级")
        If rslt <> "" Then
            cmbxydj.Text = rslt
        End If
    End Sub

    Private Sub lbsave_dj_val_type_yxjy_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbsave_dj_val_type_yxjy.LinkClicked
        If MessageBox.Show("当前的【定价方式、优先使用记忆价格】状态将进行保存，再次打开新增客户时默认使用保存的状态。" & vbCrLf & vbCrLf & "您确认要保存吗？", "保存状态", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The choices go into shared settings first and are then written out by
        ' write_sysinfo_simp_para. The checkbox is stored as 1 or 0, so a new customer can start
        ' from the saved state.
        LOA_Str_kh_dj_val_type = cmbdj_val_type.Text
        LOA_Int_kh_dj_val_yxjy = IIf(chkdj_val_yxjy.Checked, 1, 0)
        Call write_sysinfo_simp_para("LOA_Str_kh_dj_val_type", LOA_Str_kh_dj_val_type)
        Call write_sysinfo_simp_para("LOA_Int_kh_dj_val_yxjy", LOA_Int_kh_dj_val_yxjy.ToString)
        MessageBox.Show("状态已保存成功!")
    End Sub
End Class
