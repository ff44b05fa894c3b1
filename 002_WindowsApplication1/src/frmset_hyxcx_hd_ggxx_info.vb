' Edits one record, keyed by the number shown in lbsoubh, along with its picture list and an
' ordered list of linked products. On Shown the form resets its controls and reads the record into
' the shared HD_GGXX_ARR array of mdl_wxxcx_hy_para. It copies element 0 into the controls, loads
' the product grid, and then hides or disables controls and sets a picture hint according to the
' type ywlx. Saving rebuilds HD_GGXX_ARR(0) from the controls, including each grid row's bkid in
' display order, calls HD_GGXX_save, then saves the pictures and closes with OK. Option Compare
' Text makes every string comparison here, such as the openmode and ywlx checks, case-insensitive.
Option Compare Text
Imports system.Data.OleDb
Public Class frmset_hyxcx_hd_ggxx_info
    ''' <summary>
    ''' Table bound to DGV; Load_splist replaces it, while Add_row and Clear_DGV re-read it from
    ''' DGV.DataSource so they work on the table actually bound.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Type passed to the constructor; Shown overwrites it with the stored record's type when a
    ''' record is found, and write_xx writes it back.
    ''' </summary>
    Dim ywlx As String = ""
    ''' <summary>
    ''' The bh shown in lbsoubh is the key later used for reading, saving the record, saving
    ''' pictures and loading products.
    ''' </summary>
    Public Sub New(ByVal bh As String, ByVal _ywlx As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        lbsoubh.Text = bh
        ywlx = _ywlx

    End Sub
    ''' <summary>
    ''' clear_val runs first so controls hold defaults and the grid already has its columns even
    ''' when no stored record exists.
    ''' </summary>
    Private Sub frmset_hyxcx_hd_info_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        '先装入基本信息
        clear_val()

        ' Fills the module-level HD_GGXX_ARR; if it stays Nothing, the defaults from clear_val
        ' remain.
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_read_arr(lbsoubh.Text, "=", ywlx)
        If Not IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR) Then
            '基本信息
            txtmc.Text = HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).mc
            dtp_start_rqsj.Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DateVal(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).start_rqsj)
            dtp_end_rqsj.Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DateVal(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).end_rqsj)
            rtbremark.Text = HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).remark

            chkdisp_flag.Checked = HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).disp_flag
            ' An openmode matching none of the three values leaves every option button unchanged.
            If HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).openmode = "info" Then
                optItem_click_openmode_info.Checked = True
            End If
            If HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).openmode = "pageurl" Then
                optItem_click_openmode_pageurl.Checked = True
            End If
            If HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).openmode = "splist" Then
                optItem_click_openmode_splist.Checked = True
            End If
            cmbpageurl.Text = HY_wxxcx.mdl_wxxcx_hy_para.pageurl_get_name(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).pageurl)
            ' Overrides the constructor's type, so the checks below use the stored type.
            ywlx = HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).ywlx
            ' Reloads the picture list with the stored bh, replacing the one clear_val set up from
            ' lbsoubh.
            UC_imglist1.init(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).bh, "")
        End If

        '装入商品列表
        Load_splist(lbsoubh.Text)

        ' For the splist type only the product-list open mode is allowed, and the remark and
        ' picture panels are hidden.
        If ywlx = "splist" Then
            Panremark.Visible = False
            panimage.Visible = False
            optItem_click_openmode_info.Enabled = False
            optItem_click_openmode_pageurl.Enabled = False
            cmbpageurl.Enabled = False
            optItem_click_openmode_splist.Checked = True
        End If

        rtbpicremark.Text = ""
        ' Any type not listed leaves the hint empty.
        Select Case ywlx
            Case "lbt"
                rtbpicremark.Text = "至少1张图,不可为空,第一张图作为轮播滚动显示的其中一张图片."
                rtbpicremark.Text += vbCrLf & vbCrLf & "打开方式【显示活动详情】：才需要更多的图和活动详情文字，用来在活动详情页面展示。"
            Case "gnq"
                rtbpicremark.Text = "建议1张图,作为此功能的图片显示."
                rtbpicremark.Text += vbCrLf & vbCrLf & "打开方式【显示活动详情】：才需要更多的图和活动详情文字，用来在活动详情页面展示。"
            Case "wzhd"
                rtbpicremark.Text = "打开方式【显示活动详情】：才需要图片和活动详情文字，用来在活动详情页面展示。"
                rtbpicremark.Text += vbCrLf & vbCrLf & "其它的打开方式不需要设置图片。"
            Case "twhd"
                rtbpicremark.Text = "建议2张图,作为此功能的图片显示."
                rtbpicremark.Text += vbCrLf & vbCrLf & "打开方式【显示活动详情】：才需要更多的图和活动详情文字，用来在活动详情页面展示。"
            Case "splist"
                rtbpicremark.Text = "打开方式【显示活动详情】：才需要图片和活动详情文字，用来在活动详情页面展示。"
                rtbpicremark.Text += vbCrLf & vbCrLf & "其它的打开方式不需要设置图片。"
        End Select

    End Sub
    ''' <summary>
    ''' Defaults: today from 00:00:00 to 23:59:59, display flag on, at most 5 pictures, and an empty
    ''' product grid from loading the key "".
    ''' </summary>
    Private Sub clear_val()
        txtmc.Text = ""
        dtp_start_rqsj.Value = MyProg.Mdl_公共子程序.Get_CurToday_DateAndTime000000()
        dtp_end_rqsj.Value = MyProg.Mdl_公共子程序.Get_CurToday_DateAndTime235959()
        rtbremark.Text = ""
        chkdisp_flag.Checked = True
        HY_wxxcx.mdl_wxxcx_hy_para.pageurl_fill(cmbpageurl)
        UC_imglist1.Max_pic_num = 5
        UC_imglist1.init(lbsoubh.Text, "")
        Load_splist("")
    End Sub

    '保存
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' Nothing is saved unless check_wsc_allow_use returns True.
        If Not HY_wxxcx.mdl_wxxcx_hy_para.check_wsc_allow_use() = True Then Exit Sub

        If txtmc.Text = "" Then
            MessageBox.Show("活动名称  不可以为空!")
            Exit Sub
        End If

        ' Only the lbt type requires a picture; the other types may save with none.
        If ywlx = "lbt" Then '轮播图时,至少要有一张图片
            If UC_imglist1.DGV.Rows.Count < 1 Then
                MessageBox.Show("至少需要一张图片")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            ' write_xx replaces HD_GGXX_ARR, so HD_GGXX_ARR(0).bh below is lbsoubh.Text.
            write_xx()
            ' An empty result means the save failed; the method exits without saving pictures, and
            ' Finally still restores the cursor.
            If HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_save(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).bh) = "" Then Exit Sub

            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            '保存图片
            UC_imglist1.save(HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).bh, lbsoubh.Text)
            Prompt_Proc_Close()
            Me.Cursor = Cursors.Default

            MessageBox.Show("已保存!")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Closes the progress prompt if the exception came after it was shown.
            Prompt_Proc_Close()
            MessageBox.Show("保存失败!" & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The ReDim discards what was read, so every field must be set here again from the controls.
    ''' </summary>
    Private Sub write_xx()
        Dim i As Integer = 0
        ReDim HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0)
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).bh = lbsoubh.Text
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).mc = MyProg.Mdl_公共子程序.OC_Str_Rules(txtmc.Text)

        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).start_rqsj = dtp_start_rqsj.Value
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).end_rqsj = dtp_end_rqsj.Value
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).remark = rtbremark.Text
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).disp_flag = chkdisp_flag.Checked

        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).remark = rtbremark.Text
        ' Starts empty, and a later checked option overrides an earlier one; with none checked the
        ' stored openmode is "".
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).openmode = ""
        If optItem_click_openmode_info.Checked = True Then HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).openmode = "info"
        If optItem_click_openmode_pageurl.Checked = True Then HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).openmode = "pageurl"
        If optItem_click_openmode_splist.Checked = True Then HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).openmode = "splist"
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).pageurl = HY_wxxcx.mdl_wxxcx_hy_para.pageurl_get_url(cmbpageurl)
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).ywlx = ywlx

        ' bkidlist is reset and then grown one element per grid row in display order, e.g. 3 rows
        ' give bkidlist(0) to (2); with an empty grid it stays Nothing. i always equals K.
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).sprecnum = DGV.Rows.Count
        HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).bkidlist = Nothing

        i = -1
        For K As Integer = 0 To DGV.Rows.Count - 1
            i += 1
            ReDim Preserve HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).bkidlist(i)
            HY_wxxcx.mdl_wxxcx_hy_para.HD_GGXX_ARR(0).bkidlist(i) = DGV.Rows(K).Cells("bkid").Value
        Next
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
    '增加商品,选择
    Private Sub btndgv_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_add.Click
        Select_sp()
    End Sub
    ''' <summary>
    ''' Opens the finder in multi-select mode; a first selected id of 0 is treated as no selection,
    ''' and the dialog is disposed on every path.
    ''' </summary>
    Private Sub Select_sp()
        Dim Frm As New frmDoc_Find
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub
        Frm.Set_Window_Work_State("多选")
        Frm.WindowState = FormWindowState.Normal
        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Frm.Select_SP_2(0) = 0 Then
                Frm.Dispose()
                Exit Sub
            End If
            批量增加行(Frm.Select_SP_2)
        End If
        Frm.Dispose()

    End Sub
    '批量增加行
    Public Sub 批量增加行(ByVal Ret_Bkid() As Long)
        For i As Integer = 0 To Ret_Bkid.GetUpperBound(0)
            Add_row(Ret_Bkid(i))
        Next
    End Sub
    ''' <summary>
    ''' Returns 1 if a row with this bkid is already in the grid, otherwise 0.
    ''' </summary>
    Private Function check_samp_sp(ByVal Bkid As Long) As Integer
        For X As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(X).Cells("bkid").Value = Bkid Then Return 1
        Next
        Return 0
    End Function

    '增加新记录
    Public Function Add_row(ByVal Bkid As Long) As Boolean
        If Bkid = 0 Then Return False
        Me.Cursor = Cursors.WaitCursor
        Dim SP As New Class_SP
        Dim drd As OleDbDataReader = Nothing
        Dim Dr As DataRow
        Try
            CNmain.RunSql(filed_SP_Get_SQLSTR(Bkid, "", ""), drd)
            If drd.HasRows = False Then
                If Not IsNothing(drd) Then drd.Close()
                Me.Cursor = Cursors.Default
                Return False
            End If
            ' This early return still runs Finally, which closes the reader and restores the
            ' cursor.
            If check_samp_sp(Bkid) <> 0 Then Return False

            drd.Read()

            dt = DGV.DataSource

            Dr = dt.NewRow

            Dr("序号") = dt.Rows.Count + 1
            Dr("bkid") = Bkid
            Dr("条形码") = drd("条形码")
            Dr("品名") = drd("品名")
            Dr("单位") = drd("单位")
            Dr("单价") = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(drd("单价"))

            ' The stock column takes the query's 总库存数 value under the grid's 库存数 name.
            Dr("库存数") = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(drd("总库存数"))
            Dr("类别") = drd("类别")
            Dr("微商城分类") = drd("微商城分类")

            dt.Rows.Add(Dr)
            DGV.DataSource = dt
            Return True
        Catch ex As Exception
            MsgBox("表格增加新记录失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(drd) Then drd.Close()
        End Try
    End Function

    '清空表格
    Private Sub btndgv_cls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_cls.Click
        Clear_DGV()
    End Sub
    Private Sub Clear_DGV()
        ' The new table is replaced at once by the bound one; Clear removes rows but keeps the
        ' columns that Add_row needs.
        dt = New DataTable
        dt = DGV.DataSource
        dt.Clear()
        DGV.DataSource = dt
    End Sub

    '移除
    Private Sub btndgv_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_del.Click
        If MsgBox("您确认要去除这些选中的商品吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        ' Removing from the bottom up keeps the indexes of rows not yet visited valid.
        For X As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(X).Selected = True Then
                DGV.Rows.RemoveAt(X)
            End If
        Next
        ' Rows are renumbered because removal leaves gaps in 序号.
        Dgv_XH_rewrite(DGV)
        MsgBox("操作完成！", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Renumbers 序号 from 1 only if that column exists, e.g. after removing row 2 of 3 the rest
    ''' become 1 and 2.
    ''' </summary>
    Private Sub Dgv_XH_rewrite(ByRef grid As DataGridView)
        For I As Integer = 0 To grid.Columns.Count - 1
            If grid.Columns(I).Name.ToString = "序号" Then
                For K As Integer = 0 To grid.Rows.Count - 1
                    grid.Rows(K).Cells("序号").Value = K + 1
                Next
                Exit Sub
            End If
        Next
    End Sub
    '查看商品
    Private Sub btndgv_looksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_looksp.Click
        Look_Doc()
    End Sub
    Private Sub Look_Doc()
        ' With no current row the product view is opened with id 0.
        If DGV.CurrentRow Is Nothing Then
            Dim Spxx As New Class_SP
            Spxx.OPEN_window_SP_Look(0)
        Else
            Dim Spxx As New Class_SP
            Spxx.OPEN_window_SP_Look(DGV.Rows(DGV.CurrentRow.Index).Cells("bkid").Value)
        End If
    End Sub
    '装入商品列表
    Public Sub Load_splist(ByVal hdbh As String)
        Dim drd As OleDbDataReader = Nothing
        Dim sqlstr As String = ""
        Try
            sqlstr = "select son.bkid, bk.条形码,bk.品名,bk.单位,bk.单价,bk.数量 as 库存数,类别,其它属性1 as 微商城分类  from [hyxcx_hd_ggxx_splist] as [son] left join [bookinfo] as [bk] on [son].[bkid]=[bk].[bkid]"
            ' Doubling single quotes keeps hdbh inside the SQL string literal.
            sqlstr += " where [son].[bh]='" & Replace(hdbh, "'", "''") & "' order by [son].[id] "

            CNmain.RunSql(sqlstr.ToString, drd)
            Dim Class_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
            dt = New DataTable
            Class_SQLRD_DT_DGV.T_Dt = dt
            Class_SQLRD_DT_DGV.T_SQLreader = drd
            Class_SQLRD_DT_DGV.T_Dgv = DGV
            Class_SQLRD_DT_DGV.T_Add_NO = True
            Class_SQLRD_DT_DGV.T_RowHeadersVisible = False
            Class_SQLRD_DT_DGV.T_Sumcol_Text = ""
            Class_SQLRD_DT_DGV.T_Sumcol_hjcols = New String() {}
            Class_SQLRD_DT_DGV.T_table_Name = ""
            Class_SQLRD_DT_DGV.T_RowHeadersVisible = True
            Class_SQLRD_DT_DGV.OC_Sqlrd_To_Dgv()
            DGV.ReadOnly = False
        Catch ex As Exception
            MsgBox("装入商品清单失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(drd) Then drd.Close()
        End Try
    End Sub
    '打印导出
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The form and grid name are passed together as one key for the print dialog.
        Dim FRM As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品列表", "")
        If FRM Is Nothing OrElse FRM.IsDisposed Then Exit Sub
        FRM.ShowDialog()
        FRM.Dispose()
    End Sub

    '向上移动
    Private Sub btndgv_move_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_move_up.Click
        ' Moving rows changes the order that write_xx stores in bkidlist.
        MyProg.Mdl_公共子程序.Dgv_Row_Move_Up(DGV)
    End Sub
    '向下移动
    Private Sub btndgv_move_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_move_down.Click
        MyProg.Mdl_公共子程序.Dgv_Row_Move_Down(DGV)
    End Sub
    Private Sub dgv_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button is handled, through the shared grid menu helper.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btndgv_move_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndgv_move_top.Click
        MyProg.Mdl_公共子程序.Dgv_Row_Move_Top(DGV)
    End Sub
End Class
