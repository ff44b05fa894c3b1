' Handles the member form's buttons, the points and report links, and the two restricted-purchase
' lists: a product grid (DGV) and a category grid (dgvxgsp_lb). Adding and changing a member
' follow the same order: check_val validates the input, Write_xx_To_HY copies the fields into HY,
' then HY_Add or HY_Chg saves them, and a successful save ends with Clear_Val. Dialogs that can
' change points or balances are opened with the current txthykh text, and on return Load_hyxx
' reloads the member. Option Compare Text makes every = and <> string test in this file ignore
' letter case, so "ab" equals "AB".
Option Compare Text
Imports System.Data.SqlClient
Imports WindowsApplication1.MyProg
Partial Public Class frmhyxx
    Inherits System.Windows.Forms.Form

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Add_hy()
    End Sub
    ''' <summary>
    ''' Returns False when check_val rejects the input or HY.HY_Add fails, and True after a save.
    ''' Only when Prompt_Flag is True does it show the success message, clear the form, pre-fill the
    ''' next number and put the member category back. btncz relies on the True result before it
    ''' reloads the member.
    ''' </summary>
    Function Add_hy(Optional ByRef Prompt_Flag As Boolean = True) As Boolean
        If check_val() = False Then Return False '录入数据检查

        '-------写入基本信息
        Dim SysVal_Tmp_Hylb_name As String
        ' The wait cursor is set before the fields are copied and saved, and each exit path below
        ' restores it.
        Me.Cursor = Cursors.WaitCursor '指针等待
        Write_xx_To_HY()
        ' The category is kept in a local so it can be written back after Clear_Val empties the
        ' form.
        SysVal_Tmp_Hylb_name = CmbLb.Text ' 保存当前会员类别 
        ' The cursor is restored on this failure path because the function returns before the
        ' later reset runs.
        If HY.HY_Add("增加会员") = False Then Me.Cursor = Cursors.Default : Return False

        If Prompt_Flag Then
            MsgBox("会员增加成功！", MsgBoxStyle.Information)
            ' Clear_Val runs first, so the next-number fill and the category restore that follow
            ' land in the emptied form. When the auto-number menu item is checked, the next number
            ' is derived from HY.Hyxx.Hykh, the card that was just saved.
            Clear_Val()
            '-------------当前设定为“自动编号”
            If bh_Add_1_ToolStripMenuItem.Checked Then txthykh.Text = OC_Bh_Add_1(HY.Hyxx.Hykh)
            '-------还原保存的数值
            CmbLb.Text = SysVal_Tmp_Hylb_name
            txthykh.Focus()
            Me.Cursor = Cursors.Default
        End If
        Return True

    End Function
    ''' <summary>
    ''' An empty category is accepted. A non-empty one must appear in SysVal_Hylb_name, and because
    ''' of Option Compare Text the match ignores case.
    ''' </summary>
    Private Function check_val() As Boolean
        If CmbLb.Text <> "" Then
            If Check_arr_samp_strval(SysVal_Hylb_name, CmbLb.Text) = False Then
                MessageBox.Show("会员类别有误,请重新选择!")
                Return False
            End If

        End If
        '---限制条件使用---检查是否有操作对象权限---操作者只能在自己的门店操作
        If LOA_Int_hy_sale_storename_use = 1 Then
            ' This check applies only when LOA_Int_hy_sale_storename_use is 1. The member's store
            ' must then be the current store or the literal "所有门店"; any other flag value skips the
            ' check.
            If Me.cmbstorename.Text <> OC_Curr_StoreName And Me.cmbstorename.Text <> "所有门店" Then
                MessageBox.Show("系统要求:会员的归属门店是【" & OC_Curr_StoreName & "】或是【所有门店】才可以操作!")
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' LbSou_hykh holds the card as it was loaded, and the change is keyed on that old card. This
    ''' lets txthykh carry a new number, which HY_Chg receives through HY after Write_xx_To_HY.
    ''' </summary>
    Private Sub BtnChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChg.Click
        If LbSou_hykh.Text = "" Then
            MsgBox("您还没有选择要修改的会员！", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The store permission is checked against the original card, not against the text now in
        ' txthykh.
        If HY.HY_check_sotrename_allow_use(LbSou_hykh.Text, True) = False Then Exit Sub '判断此人是不是自己门店的人员
        '-----录入检查
        If check_val() = False Then Exit Sub
        ' The rename confirmation appears only when the two cards differ. Since the comparison
        ' ignores case, changing only the letter case is saved without asking.
        If LbSou_hykh.Text <> txthykh.Text Then
            If MessageBox.Show("您确认要更将原卡号:" & LbSou_hykh.Text & " 变更为新卡号:" & txthykh.Text & " 吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                txthykh.Focus()
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor '指针等待
        '-------写入基本信息

        Write_xx_To_HY()
        ' On failure the cursor is restored here and the form is left unchanged, so the user can
        ' correct the input and retry.
        If HY.HY_Chg(LbSou_hykh.Text) = False Then Me.Cursor = Cursors.Default : Exit Sub
        Me.Cursor = Cursors.Default '还原指针形状
        MsgBox("会员更改成功！", MsgBoxStyle.Information)
        Clear_Val()
    End Sub

    ''' <summary>
    ''' Whatever Get_Simp_Hykh returns replaces the typed text, and a member is loaded only when
    ''' that result is non-empty.
    ''' </summary>
    Private Sub BtnSelect_hykh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_hykh.Click
        txthykh.Text = HY.Get_Simp_Hykh(txthykh.Text, "综合查询") '获取输入的简码，返回为完整的会员卡号，没有符合的则返回空
        If txthykh.Text <> "" Then
            Load_hyxx(txthykh.Text, False)
        End If
    End Sub
    ''' <summary>
    ''' One KeyDown handler is shared by every listed input control. Proc_Cmb_Key decides what a key
    ''' means. Only its "down" result is acted on, and only four senders get special focus moves;
    ''' any other control is left to Proc_Cmb_Key.
    ''' </summary>
    Private Sub focusmove_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtzjh.KeyDown, txthykh.KeyDown, CmbLb.KeyDown, txtzk.KeyDown, TxTxm.KeyDown, txtknye.KeyDown, txtdz.KeyDown, txtsj.KeyDown, txtdh.KeyDown, NUDsr_day.KeyDown, NUDsr_month.KeyDown, NUDsr_year.KeyDown, txtJE_Allow_TzXf_Sx.KeyDown, txtpass.KeyDown, chknoyh.KeyDown, chkstop.KeyDown, txtsaletotalje.KeyDown, txtMaxJe.KeyDown, txtnewsale_rq.KeyDown, txtXfcs_AlreadyUse1.KeyDown, chknochg.KeyDown, DTPXfsj_End.KeyDown, DTPXfsj_Start.KeyDown, txtxfcs_sy.KeyDown, txtXfcs_AlreadyUse2.KeyDown, txtxfcs.KeyDown, txtjfds.KeyDown, txtqq.KeyDown, txtemail.KeyDown, txtJE_SyKyed.KeyDown, txtJE_SjYe.KeyDown, txtJE_LsWfQk.KeyDown, cmbstorename.KeyDown, txtwxopenid.KeyDown, chkwxhy.KeyDown, txttjr.KeyDown, txtwxsession_key.KeyDown, txtfwh_openid.KeyDown

        Select Case Proc_Cmb_Key(Me, sender, e)
            Case "down"
                Select Case sender.Name.ToUpper
                    Case txthykh.Name.ToUpper
                        ' The typed card is normalized by OC_Str_Rules before loading, so
                        ' Load_hyxx and the text box both hold the normalized form.
                        txthykh.Text = OC_Str_Rules(txthykh.Text) '--得到正式的会员卡号
                        Load_hyxx(txthykh.Text, False)
                        TxTxm.Focus()
                    Case txtzk.Name.ToUpper
                        txtzjh.Focus()
                    Case txtJE_Allow_TzXf_Sx.Name.ToUpper
                        txtpass.Focus()
                    Case txtpass.Name.ToUpper
                        ' Focus goes to the button panel first. SelectNextControl then moves
                        ' forward from Panbtn, into nested controls and wrapping around, to land
                        ' on the next button.
                        Panbtn.Focus() '-----先把焦点移到按钮面板，再用回车键移到保存按钮上           
                        Me.SelectNextControl(Panbtn, True, True, True, True)
                End Select
        End Select
    End Sub

    Private Sub BtnCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls.Click
        Clear_Val()
    End Sub

    ''' <summary>
    ''' Deletion is keyed on the txthykh text, not on LbSou_hykh as in BtnChg.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        If txthykh.Text = "" Then
            MsgBox("请先选取一个会员！")
            Exit Sub
        End If
        If HY.HY_check_sotrename_allow_use(txthykh.Text, True) = False Then Exit Sub '判断此人是不是自己门店的人员
        If MsgBox("您确认要删除会员:" & txthykh.Text & "吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        '-----------删除相关数据
        Dim tblname(-1) As String

        ' HY_Del takes an array of cards, so the empty array is resized to a single element that
        ' holds the current card.
        ReDim tblname(0)
        tblname(0) = txthykh.Text
        If HY.HY_Del(tblname, False) Then
            MsgBox("会员已被删除！")
            Clear_Val()
        End If
    End Sub

    ''' <summary>
    ''' Flips the auto-number flag that Add_hy reads after a successful add.
    ''' </summary>
    Private Sub Save_xx_ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bh_Add_1_ToolStripMenuItem.Click
        bh_Add_1_ToolStripMenuItem.Checked = Not bh_Add_1_ToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' This is the pattern the points dialogs below share: build the dialog with True, stop if it
    ''' came back disposed, pass it the current card, and reload the member only when it returns OK.
    ''' </summary>
    Private Sub btnjf_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjf_add.Click
        Dim FR As New frmhyxx_jf_add(True)
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.txthykh.Text = txthykh.Text
        FR.txthykh.Focus()
        If FR.ShowDialog = Windows.Forms.DialogResult.OK Then
            Load_hyxx(txthykh.Text, True)
        End If
    End Sub

    Private Sub btnjf_canceluse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjf_canceluse.Click
        Dim FR As New frmhyxx_jf_canceluse(True)
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.txthykh.Text = txthykh.Text
        FR.txthykh.Focus()
        If FR.ShowDialog = Windows.Forms.DialogResult.OK Then
            Load_hyxx(txthykh.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' The context menu opens at the mouse position in screen coordinates, next to the button that
    ''' was clicked.
    ''' </summary>
    Private Sub btnAdd_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_Set.Click
        ContextMenuStrip1.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)

    End Sub

    Private Sub btnjf_use_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjf_use.Click
        Dim FR As New frmhyxx_jf_use(True)
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.txthykh.Text = txthykh.Text
        FR.txthykh.Focus()
        If FR.ShowDialog = Windows.Forms.DialogResult.OK Then
            Load_hyxx(txthykh.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' If a card is typed that does not exist yet, the user may first save it as a new member;
    ''' otherwise the top-up dialog opens directly. When txthykh is empty, the existence check is
    ''' skipped and the dialog still opens with an empty card.
    ''' </summary>
    Private Sub btncz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncz.Click
        If txthykh.Text <> "" Then '--会员存在
            If HY.is_Exist_hykh(txthykh.Text) = False Then '--会员卡号不存在，则保存新会员---不自动编号
                If MessageBox.Show("当前会员【" & txthykh.Text & "】不存在，是否要保存为新会员？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' The card is copied before Add_hy because Add_hy clears the form and may replace
                ' txthykh with the next auto number.
                Dim hykh As String = txthykh.Text
                If Add_hy() = False Then Exit Sub
                Load_hyxx(hykh, True) '保存会员信息后，重新装载会员信息
            End If
        End If

        Dim FR As New frmhyxx_hycz(True)
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.txthykh.Text = txthykh.Text
        FR.txthykh.Focus()
        ' The dialog result is ignored, and the member is reloaded however the top-up dialog was
        ' closed.
        FR.ShowDialog()
        Load_hyxx(txthykh.Text, True) '充值后，重新装载会员信息

    End Sub

    Private Sub btnhyset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhyset.Click

        ' The settings form is shown without blocking. Set_CurFrm is called after Show, selecting
        ' the page tied to btnhy.
        Dim FR As New frmset
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.Show()

        FR.Set_CurFrm(FR.btnhy)
    End Sub
    ''' <summary>
    ''' 允许透支消费的金额上限，可以为负值
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtJE_Allow_TzXf_Sx_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJE_Allow_TzXf_Sx.Validated
        ' The text is parsed with CType to Decimal. A value that cannot be parsed shows the
        ' message, puts focus back and leaves both boxes unchanged.
        Dim txb As TextBox = CType(sender, TextBox)
        Dim sum As Decimal

        Try
            sum = CType(txb.Text, Decimal)
        Catch ex As Exception
            MsgBox("允许透支消费上限录入有误，请检查！", MsgBoxStyle.Critical)
            txb.Focus()
            Exit Sub
        End Try
        ' The box is rewritten in the Decimal's own format, so it shows what was actually parsed.
        txb.Text = sum.ToString
        ' The available amount is the actual balance plus this limit. For example, a balance of
        ' 100 with a limit of 50 gives 150, and with a limit of -20 gives 80.
        txtJE_SyKyed.Text = CDec(txtJE_SjYe.Text) + sum


    End Sub

    Private Sub 点击获取新的会员卡号ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 点击获取新的会员卡号ToolStripMenuItem.Click
        txthykh.Text = HY.Get_HY_New_hykh()
    End Sub

    ''' <summary>
    ''' The product finder opens in multi-select mode. Each chosen id is added to the grid's bound
    ''' table unless its bkid is already present; Check_DT_samp_StrVal is treated as returning -1
    ''' when the id is absent. Barcode, name and price are filled from SP.Get_Sp_txm_mc_dw_dj.
    ''' </summary>
    Private Sub btmxgsp_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btmxgsp_add.Click
        Dim FR As New frmDoc_Find
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub

        FR.Set_Window_Work_State("多选")
        FR.WindowState = FormWindowState.Normal
        If FR.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim tb As DataTable = DGV.DataSource '得到表
            Dim rw As DataRow
            Dim i As Integer
            For i = 0 To FR.Select_SP_2.GetUpperBound(0)
                If Check_DT_samp_StrVal(tb, "bkid", FR.Select_SP_2(i).ToString) = -1 Then
                    rw = tb.NewRow
                    rw("bkid") = FR.Select_SP_2(i)
                    Dim txm As String = ""
                    Dim spmc As String = ""
                    Dim dw As String = ""
                    Dim dj As Decimal = 0, hyj As Decimal = 0
                    SP.Get_Sp_txm_mc_dw_dj(FR.Select_SP_2(i), txm, spmc, dw, dj, hyj)
                    rw("条形码") = txm '条形码
                    rw("品名") = spmc '品名
                    rw("单价") = dj '单价
                    ' The sequence number is taken before the row is added. With three rows
                    ' present, the new row gets 4, which keeps numbering at 1 to n.
                    rw("序号") = tb.Rows.Count + 1
                    tb.Rows.Add(rw)
                End If
            Next

        End If
        ' The form was shown with ShowDialog, which does not dispose it on close, so it is
        ' disposed here whatever the result.
        FR.Dispose()

    End Sub

    Private Sub btnxgsp_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxgsp_del.Click
        If MessageBox.Show("您确认要删除选中的限购商品吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim i As Integer
        Dim flag As Boolean
        flag = False
        ' Rows are removed from last to first so that RemoveAt never shifts a row the loop has not
        ' reached yet.
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected = True Then
                DGV.Rows.RemoveAt(i)
                flag = True
            End If
        Next
        ' When no row is selected, the current row is removed instead, so a single cell click is
        ' enough to pick a product.
        If Not flag Then
            If Not DGV.CurrentRow Is Nothing Then
                DGV.Rows.Remove(DGV.CurrentRow)
                flag = True
            End If
        End If
        ' The remaining rows are renumbered 1 to n so the sequence column has no gaps after
        ' removals.
        Dim k As Integer
        For k = 0 To DGV.Rows.Count - 1
            DGV.Rows(k).Cells("序号").Value = k + 1
        Next
        ' The message appears only when neither a selected row nor a current row existed, so
        ' nothing was removed.
        If Not flag Then
            MsgBox("您还没有选中商品，请点击表格选择商品")
            Exit Sub
        End If
    End Sub

    Private Sub btnxgsp_cls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxgsp_cls.Click
        If MessageBox.Show("您确认要清空表格中的限购商品吗？", "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The bound table is kept in the form's Dt field, and clearing its rows empties the grid
        ' while keeping its columns.
        Dt = DGV.DataSource '得到表
        Dt.Rows.Clear()
        DGV.DataSource = Dt
    End Sub

    ''' <summary>
    ''' Each report link below follows the same steps: create the report form, put the current card
    ''' in its search control, show it, then call Find_sp so it opens already filtered to this
    ''' member.
    ''' </summary>
    Private Sub lkbjfhzb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbjfhzb.LinkClicked
        Dim FR As New frmreport_hy_jfhzb
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.UC_find_windows_hy1.txthykh.Text = txthykh.Text '会员卡号
        FR.Show()
        FR.Find_sp()

    End Sub

    Private Sub lkbjfmxb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbjfmxb.LinkClicked
        Dim FR As New frmreport_hy_jfmxb
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.UC_find_windows_hy1.txthykh.Text = txthykh.Text '会员卡号
        FR.Show()
        FR.Find_sp()

    End Sub

    Private Sub lkbyetjb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbyetjb.LinkClicked
        Dim FR As New frmreport_hyyetjb
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.UC_find_windows_hy1.txthykh.Text = txthykh.Text '会员卡号
        FR.Show()
        FR.Find_sp()

    End Sub

    Private Sub lkbgwhz_hy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbgwhz_hy.LinkClicked
        Dim FR As New frmreport_hy_gwhz_hy
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.UC_find_windows_hy1.txthykh.Text = txthykh.Text '会员卡号
        FR.Show()
        FR.Find_sp()

    End Sub

    Private Sub lkbgwhz_sp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbgwhz_sp.LinkClicked
        Dim FR As New frmreport_hy_gwhz_sp
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.UC_find_windows_hy1.txthykh.Text = txthykh.Text '会员卡号
        FR.Show()
        FR.Find_sp()

    End Sub

    Private Sub lkbgwmx_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbgwmx.LinkClicked
        Dim FR As New frmreport_hy_gwmx
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.UC_find_windows_hy1.txthykh.Text = txthykh.Text '会员卡号
        FR.Show()
        FR.Find_sp()
    End Sub

    ''' <summary>
    ''' The top-up detail form takes the card in its own txthykh box, not through a search control
    ''' as the reports above do.
    ''' </summary>
    Private Sub lkbczmxb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbczmxb.LinkClicked
        Dim FR As New frmhyxx_hycz_find
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.txthykh.Text = txthykh.Text '会员卡号
        FR.Show()
        FR.Find_sp()
    End Sub

    ''' <summary>
    ''' The date range is set wide enough to cover any record, and the two state boxes are set so
    ''' that only chkjszt_qk is on. Find_sp is called after Show and after all filters are set.
    ''' </summary>
    Private Sub lkblsjr_Qk_Find_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkblsjr_Qk_Find.LinkClicked
        Dim FR As New frmqt_find
        If FR Is Nothing OrElse FR.IsDisposed Then Exit Sub
        FR.Show()
        FR.DTPrq1.Value = "1901-1-1 0:0:1"
        FR.DTPrq2.Value = "2100-1-1 0:0:1"
        FR.txthykh.Text = txthykh.Text '会员卡号
        FR.chkjszt_jq.Checked = False
        FR.chkjszt_qk.Checked = True
        FR.Find_sp("sql", "")

    End Sub

    Private Sub btnget_tjr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnget_tjr.Click
        ' The same short-code lookup is used for the referrer field, but no member is loaded, and
        ' whatever is returned replaces the typed text.
        txttjr.Text = HY.Get_Simp_Hykh(txttjr.Text, "综合查询") '获取输入的简码，返回为完整的会员卡号，没有符合的则返回空


    End Sub

    Private Sub lbsysset_hy_fl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbsysset_hy_fl.LinkClicked
        Dim fr As New frmset
        If fr Is Nothing OrElse fr.IsDisposed Then Exit Sub
        fr.Show()
        ' The settings form's button handler is called directly with btnhy as sender, after Show,
        ' to open its member page.
        fr.btnygxx_Click(fr.btnhy, Nothing)
    End Sub

    Private Sub Chkxgsp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkxgsp.CheckedChanged
        panxgsp_win.Visible = Chkxgsp.Checked

    End Sub

    ''' <summary>
    ''' The two panels share one area. Only the visible one is docked to Fill, so the hidden one
    ''' does not take layout space.
    ''' </summary>
    Private Sub Optxgsp_lb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optxgsp_lb.CheckedChanged
        If Optxgsp_lb.Checked Then
            Panxgsp_sp.Visible = False
            Panxgsp_sp.Dock = DockStyle.None
            Panxgsp_lb.Visible = True
            Panxgsp_lb.Dock = DockStyle.Fill
        End If
    End Sub

    Private Sub Optxgsp_sp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Optxgsp_sp.CheckedChanged
        If Optxgsp_sp.Checked Then
            Panxgsp_lb.Visible = False
            Panxgsp_lb.Dock = DockStyle.None
            Panxgsp_sp.Visible = True
            Panxgsp_sp.Dock = DockStyle.Fill
        End If
    End Sub

    ''' <summary>
    ''' Builds a string from the checked categories with "::" before and after each name. For
    ''' example, checking A and B gives "::A::B::", and checking nothing gives an empty string
    ''' rather than "::".
    ''' </summary>
    Private Function Creat_xgsp_lb_String() As String
        Dim rtnstr As String = "::"
        For Each rw As DataGridViewRow In dgvxgsp_lb.Rows
            If rw.Cells("参加").Value.ToString = "√" Then
                rtnstr &= rw.Cells("商品类别").Value.ToString & "::"
            End If
        Next
        If rtnstr = "::" Then rtnstr = ""
        Return rtnstr
    End Function
    ''' <summary>
    ''' Builds a two-column table with one unchecked row per entry in SysVal_Splb_name, then binds
    ''' it to dgvxgsp_lb through Class_SQLRD_DT_DGV. Any binding error is reported in a message box
    ''' rather than thrown.
    ''' </summary>
    Private Sub Fill_All_xgsp_lb()
        Dim DG As New Class_SQLRD_DT_DGV
        Dim tb As New DataTable
        tb.Columns.Add("参加", GetType(String))
        tb.Columns.Add("商品类别", GetType(String))


        Dim rw As DataRow
        Dim i As Integer
        For i = 0 To SysVal_Splb_name.GetUpperBound(0)
            rw = tb.NewRow
            rw("参加") = "□"
            rw("商品类别") = SysVal_Splb_name(i)
            tb.Rows.Add(rw)
        Next
        Try
            ' The old data source is dropped before the new table is bound.
            dgvxgsp_lb.DataSource = Nothing
            DG.T_Add_NO = False
            DG.T_Dgv = dgvxgsp_lb
            DG.T_Dt = tb
            DG.T_RowHeadersVisible = False
            DG.T_SQLreader = Nothing
            DG.T_Sumcol_hjcols = New String() {}
            DG.T_Sumcol_Text = ""
            DG.T_table_Name = Me.Name & "." & dgvxgsp_lb.Name
            DG.OC_Dt_To_Dgv()
            ' Sorting is turned off on every column, so clicking a header does not reorder the
            ' category rows.
            For i = 0 To dgvxgsp_lb.Columns.Count - 1
                dgvxgsp_lb.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dgvxgsp_lb_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvxgsp_lb.CellClick
        ' A click on the header row comes with a row index of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        If dgvxgsp_lb.Columns(e.ColumnIndex).Name.ToString = "参加" Then

            ' Category names that start with "【" cannot be toggled by clicking.
            If dgvxgsp_lb.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") Then Exit Sub
            If dgvxgsp_lb.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                dgvxgsp_lb.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgvxgsp_lb.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unlike the cell click, this marks every row, including names that start with "【".
    ''' </summary>
    Private Sub btnxgsp_lb_select_allrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxgsp_lb_select_allrow.Click
        Dim i As Integer
        For i = 0 To dgvxgsp_lb.Rows.Count - 1
            dgvxgsp_lb.Rows(i).Cells("参加").Value = "√"
        Next
    End Sub

    Private Sub btnxgsp_lb_select_fx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxgsp_lb_select_fx.Click
        Dim i As Integer
        For i = 0 To dgvxgsp_lb.Rows.Count - 1
            ' Any value other than "□" is treated as checked and turned into "□", so the loop
            ' inverts the marks row by row.
            If dgvxgsp_lb.Rows(i).Cells("参加").Value = "□" Then
                dgvxgsp_lb.Rows(i).Cells("参加").Value = "√"
            Else
                dgvxgsp_lb.Rows(i).Cells("参加").Value = "□"
            End If

        Next
    End Sub

    Private Sub btnxgsp_lb_select_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxgsp_lb_select_cancel.Click
        Dim i As Integer
        For i = 0 To dgvxgsp_lb.Rows.Count - 1
            dgvxgsp_lb.Rows(i).Cells("参加").Value = "□"
        Next
    End Sub


    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button is handled, and it passes the grid and the mouse position to
        ' proc_dgv_mouse_right.
        If e.Button = Windows.Forms.MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub


    Private Sub btnhy_xfsz_bfb_js_xsd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhy_xfsz_bfb_js_xsd.Click
        ' This dialog is modal and opens without any card or data passed from this form.
        Dim fr As New frmhyxx_hy_xfsz_bfb_js_xsd
        If fr Is Nothing OrElse fr.IsDisposed Then Exit Sub
        fr.ShowDialog()
    End Sub
End Class
