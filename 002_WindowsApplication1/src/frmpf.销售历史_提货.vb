' Partial form code for a wholesale document: it reacts to the chosen customer, manages the
' sales-history grid and its menus, shows or hides the picture, receiving-info and logistics
' panels, fills receiving details from the customer's earlier documents, and opens the pickup
' dialogs. Menu handlers set their Checked pairs first and then reload the history grid for
' Cur_bkid. The pickup handler reloads the same document number once its dialog closes. Option
' Compare Text makes the string comparisons in this file text-based rather than binary.
Option Compare Text
Imports WindowsApplication1.MyProg
Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the customer control raises TabIndexChanged. It refreshes the debt labels and
    ''' passes the customer code to UC_input_key1. It then sets the customer serial number and
    ''' renames the temp-save entry. The due date is the document date plus the days from
    ''' Kh_Read_Fkqx, so a term of 30 puts dtpskqx 30 days after DTPrq.
    ''' </summary>
    Private Sub Uc_kh1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Uc_kh1.TabIndexChanged
        Dim KH_bh As String = Uc_kh1.GetBh
        Dim KH_MC As String = Uc_kh1.Getmc
        With KH
            .Get_Sqqk(KH_bh, Txtdjbh.Text, lbkh_qkxx, lbkh_qkxx2)   '获取客户欠款信息
        End With
        UC_input_key1.Set_Dwbh = KH_bh

        Txtkhlsh.Text = KH.Get_New_KhLsh(KH_bh)

        MyTempSave.Mdl_临时文件.Chg_dwmc(TempSave_Djbh_Rq, KH_MC)
        dtpskqx.Value = DTPrq.Value.AddDays(KH.Kh_Read_Fkqx(KH_bh))

        Dim val As String

        val = KH.KH_Read_Val(KH_bh, "", "货款结算方式")
        ' A missing stored value becomes an empty string, so the combo check below always gets a
        ' string.
        If IsNothing(val) Then val = ""
        ' Settlement method falls back in order: the customer's stored value, then
        ' LOC_Str_JSFS_Default_PF, then the first entry of SysVal_Jsfs_name, each used only when
        ' Check_CMB_samp_strval returns True for it.
        If Check_CMB_samp_strval(Me.cmbjsfs, val) Then
            Me.cmbjsfs.Text = val
        ElseIf Check_CMB_samp_strval(Me.cmbjsfs, LOC_Str_JSFS_Default_PF) Then
            Me.cmbjsfs.Text = LOC_Str_JSFS_Default_PF
        Else
            Me.cmbjsfs.Text = SysVal_Jsfs_name(0)
        End If
    End Sub

    Private Sub UC_input_key1_Event_LostRetBkid() Handles UC_input_key1.Event_LostRetBkid
        ' Reloads history for the bkid the input control found, passing False where the menu
        ' handlers pass True.
        Dgvxsjr_Load(UC_input_key1.Already_Find_bkid, False)
    End Sub

    Private Sub btndisp_xsjr_Click(sender As Object, e As EventArgs) Handles btndisp_xsjr.Click
        ' MousePosition is in screen coordinates, so the menu opens at the cursor.
        ContextMenuStrip_disp_history.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 显示销售历史ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 显示销售历史ToolStripMenuItem.Click
        显示销售历史ToolStripMenuItem.Checked = Not 显示销售历史ToolStripMenuItem.Checked
        Me.dgvxsjr.Visible = 显示销售历史ToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' The two customer-scope items are kept mutually exclusive by setting both Checked states
    ''' before the reload.
    ''' </summary>
    Private Sub 销售历史_所有客户ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 销售历史_所有客户ToolStripMenuItem.Click
        销售历史_所有客户ToolStripMenuItem.Checked = True
        销售历史_只显示当前客户ToolStripMenuItem.Checked = False
        Dgvxsjr_Load(Cur_bkid, True)
    End Sub

    Private Sub 销售历史_只显示当前客户ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 销售历史_只显示当前客户ToolStripMenuItem.Click
        销售历史_所有客户ToolStripMenuItem.Checked = False
        销售历史_只显示当前客户ToolStripMenuItem.Checked = True
        Dgvxsjr_Load(Cur_bkid, True)
    End Sub

    ''' <summary>
    ''' Same pattern for the summary/detail pair: both states are set, then the grid is reloaded.
    ''' </summary>
    Private Sub 销售历史_汇总ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 销售历史_汇总ToolStripMenuItem.Click
        销售历史_汇总ToolStripMenuItem.Checked = True
        销售历史_明细ToolStripMenuItem.Checked = False
        Dgvxsjr_Load(Cur_bkid, True)
    End Sub

    Private Sub 销售历史_明细ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 销售历史_明细ToolStripMenuItem.Click
        销售历史_汇总ToolStripMenuItem.Checked = False
        销售历史_明细ToolStripMenuItem.Checked = True
        Dgvxsjr_Load(Cur_bkid, True)
    End Sub

    Private Sub lbdispic_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbdispic.LinkClicked
        UC_ywdj_pic_list1.Visible = Not UC_ywdj_pic_list1.Visible
        ' Called after the toggle so the label describes the new visibility.
        Call lbdispic_text()
    End Sub

    ''' <summary>
    ''' Label text offers hide (▲) while the panel is shown and add (▼) while it is hidden. The
    ''' receiving and logistics labels below follow the same pattern.
    ''' </summary>
    Private Sub lbdispic_text()
        If UC_ywdj_pic_list1.Visible Then
            lbdispic.Text = "点击隐藏单据图片 ▲"
        Else
            lbdispic.Text = "点击添加单据图片 ▼"
        End If
    End Sub


    Private Sub lbdispshxx_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbdispshxx.LinkClicked
        panshxx.Visible = Not panshxx.Visible
        Call lbdispshxx_text()
    End Sub
    Private Sub lbdispshxx_text()
        If panshxx.Visible Then
            lbdispshxx.Text = "点击隐藏收货信息 ▲"
        Else
            lbdispshxx.Text = "点击添加收货信息 ▼"
        End If
    End Sub

    Private Sub lbdispwlxx_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbdispwlxx.LinkClicked
        panwlxx.Visible = Not panwlxx.Visible
        Call lbdispwlxx_text()
    End Sub
    Private Sub lbdispwlxx_text()
        If panwlxx.Visible Then
            lbdispwlxx.Text = "点击隐藏物流信息 ▲"
        Else
            lbdispwlxx.Text = "点击添加物流信息 ▼"
        End If
    End Sub

    Private Sub dtpfhsj_ValueChanged(sender As Object, e As EventArgs) Handles dtpfhsj.ValueChanged
        ' Value changes made while the form is hidden leave the text box untouched.
        If Not Me.Visible Then Exit Sub
        txtwl_fhsj.Text = Me.dtpfhsj.Value.ToString(OC_format_Date)
    End Sub

    Private Sub dtpqssj_ValueChanged(sender As Object, e As EventArgs) Handles dtpqssj.ValueChanged
        If Not Me.Visible Then Exit Sub
        txtwl_qssj.Text = dtpqssj.Value.ToString(OC_format_Date)
    End Sub

    ''' <summary>
    ''' Builds a four-column table of the customer's past recipient details and lets the user pick
    ''' one row. On OK that row is copied into the four receiving-info text boxes.
    ''' </summary>
    Private Sub btnselect_shxx_Click(sender As Object, e As EventArgs) Handles btnselect_shxx.Click
        Dim dt As New DataTable
        dt.Columns.Add("联系人", GetType(String))
        dt.Columns.Add("电话", GetType(String))
        dt.Columns.Add("手机", GetType(String))
        dt.Columns.Add("地址", GetType(String))

        Dim f_Select_dgv As frmselect_dgv
        Dim dr As DataRow

        Dim reader As OleDb.OleDbDataReader = Nothing

        ' Single quotes in the customer code are doubled, so O'Neil becomes O''Neil. DISTINCT
        ' covers all four columns, so one contact with two addresses gives two rows.
        CNmain.RunSql("select distinct 收件地址,收件电话,收件手机,收件联系人 from 批发总表 where 客户编号='" & Replace(Uc_kh1.GetBh, "'", "''") & "' order by 收件联系人", reader)

        While reader.Read
            dr = dt.NewRow
            dr("联系人") = reader.Item("收件联系人").ToString
            dr("电话") = reader.Item("收件电话").ToString
            dr("手机") = reader.Item("收件手机").ToString
            dr("地址") = reader.Item("收件地址").ToString
            dt.Rows.Add(dr)
        End While
        ' The reader is closed before the modal dialog opens.
        reader.Close()

        f_Select_dgv = New frmselect_dgv("选择客户的收件历史", dt)
        ' Any result other than OK disposes the dialog and leaves the receiving fields unchanged.
        If f_Select_dgv.ShowDialog <> DialogResult.OK Then
            f_Select_dgv.Dispose()
            Exit Sub
        End If

        ' Values are read from the dialog's grid at cur_rowindex before the dialog is disposed.
        txtshxx_lxr.Text = f_Select_dgv.DGV.Rows(f_Select_dgv.cur_rowindex).Cells("联系人").Value.ToString
        txtshxx_dh.Text = f_Select_dgv.DGV.Rows(f_Select_dgv.cur_rowindex).Cells("电话").Value.ToString
        txtshxx_sj.Text = f_Select_dgv.DGV.Rows(f_Select_dgv.cur_rowindex).Cells("手机").Value.ToString
        txtshxx_dz.Text = f_Select_dgv.DGV.Rows(f_Select_dgv.cur_rowindex).Cells("地址").Value.ToString
        f_Select_dgv.Dispose()

    End Sub

    Private Sub lbkh_qkxx_Click(sender As Object, e As EventArgs) Handles lbkh_qkxx.Click
        ' Tag holds the document number to open. Under VB string comparison an unset Tag counts as
        ' empty, so nothing opens.
        If lbkh_qkxx.Tag <> "" Then
            Look_YWDJ(YwDj_Type.Pf_zsd, lbkh_qkxx.Tag, False, False)
        End If
    End Sub


    Private Sub 批量更改商品档案ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles 批量更改商品档案ToolStripMenuItem2.Click
        Dim f_pch As FrmDoc_Tool_Chg
        f_pch = New FrmDoc_Tool_Chg(DGV)
        ' The dialog is shown only if the form still exists and was not disposed after
        ' construction.
        If f_pch Is Nothing OrElse f_pch.IsDisposed Then Exit Sub
        f_pch.ShowDialog()
    End Sub

    Private Sub btnth_Click(sender As Object, e As EventArgs) Handles btnth.Click
        ContextMenuStrip_th.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 进行提货ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 进行提货ToolStripMenuItem.Click
        Dim run_th As frmpf_th
        Dim Djbh As String
        run_th = New frmpf_th(Me)
        run_th.ShowDialog()

        ' The number is read after the modal dialog closes and before Clear_val. The same document
        ' is then reloaded, so the grid shows the pickup changes.
        Djbh = Txtdjbh.Text
        Clear_val(False)
        Load_Dj(Djbh, YwDj_Type.Pf_zsd, False)
    End Sub

    Private Sub 查看商品的提货操作记录ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看商品的提货操作记录ToolStripMenuItem.Click

        If DGV.CurrentRow Is Nothing Then
            MessageBox.Show("请先选择表格中的商品!")
            Exit Sub
        End If

        Dim bkid As Int64
        ' Both a missing row and a zero bkid stop the handler with a message.
        bkid = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value)

        If bkid = 0 Then
            MessageBox.Show("您还没有选择商品!")
            Exit Sub
        End If

        Dim FrmLook As FrmLook_dj_thjd_history
        FrmLook = New FrmLook_dj_thjd_history(YwDj_Type.Pf_zsd, Txtdjbh.Text, bkid)
        ' Shown non-modally, so several history windows can stay open beside the document.
        FrmLook.Show()

    End Sub

    Private Sub btndj_hd_Click(sender As Object, e As EventArgs) Handles btndj_hd.Click
        Dim f_dj_huandan As New frmdj_hd(DGV)
        If f_dj_huandan Is Nothing OrElse f_dj_huandan.IsDisposed Then Exit Sub
        ' Also non-modal, and the same guard as the batch-change tool applies.
        f_dj_huandan.Show()
    End Sub

    Private Sub 显示商品的存放库位信息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 显示商品的存放库位信息ToolStripMenuItem.Click
        ' The confirmation appears only when DGV_disp_kcmc returns True.
        If class_kw.DGV_disp_kcmc(DGV, "") Then
            MessageBox.Show("商品的存放库位信息已经显示在表格中!")
            Exit Sub
        End If

    End Sub
End Class
