' Implements the order detail window's actions: adjusting order and line discounts, editing the
' remark, warehouse and address, cancelling, finishing or rejecting the order, sending customer
' messages, browsing the related group-buy orders and printing. Most handlers follow one pattern:
' they pass the order number in lbdjbh and the customer number in lbhykh to a mdl_wxxcx_hy_para
' routine, then call load_dj_info to refresh the window when it reports success. Status-changing
' handlers first call order_check_jd with the stage shown in lbjd. If that check fails, they
' reload and stop. The address and reject handlers also read the shared
' mdl_wxxcx_hy_para.ORDER_INFO record, and the address handler reads the psmode field. Option
' Compare Text makes the string equality tests in this file use text comparison rules, not binary
' ones.
Option Compare Text
Imports System.Math
Imports System.Xml.XPath
Imports System.Xml
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Imports LitJson
Imports System.Data.SqlClient
Imports NPOI.HSSF.UserModel
Imports NPOI.HPSF
Imports NPOI.POIFS
Imports NPOI.Util
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.Util

Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyProg.Mdl_通用DAL
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.HY_wxxcx
Imports WindowsApplication1.Fastreport_Prn.Mdl_prn
Imports com.google.zxing
Imports com.google.zxing.client.j2se
Imports FastReport
Imports FastReport.Data

Partial Public Class frmset_hyxcx_order_info
    Inherits System.Windows.Forms.Form

    Private Sub btntj_sjdecmoney_Click(sender As Object, e As EventArgs) Handles btntj_sjdecmoney.Click
        Dim frm As New frmset_hyxcx_input_num
        frm.LBmain.Text = "减免金额："
        frm.Text = frm.LBmain.Text
        frm.nudval.Minimum = 0
        ' The upper limit is the displayed total plus the discount already applied, so a new
        ' discount can replace the old one up to the pre-discount amount. For example, total 80
        ' with current discount 20 gives a maximum of 100.
        frm.nudval.Maximum = OC_DbFiledVal_Ret_DecimalVal(lbtotalmoney.Text) + OC_DbFiledVal_Ret_DecimalVal(lbsjdecmoney.Text)
        ' Setting a NumericUpDown Value outside Minimum..Maximum raises an exception. The current
        ' discount is clamped to the maximum before it is assigned.
        If OC_DbFiledVal_Ret_DecimalVal(lbsjdecmoney.Text) > frm.nudval.Maximum Then
            frm.nudval.Value = frm.nudval.Maximum
        Else
            frm.nudval.Value = OC_DbFiledVal_Ret_DecimalVal(lbsjdecmoney.Text)
        End If
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The last argument tells the update routine whether the user ticked the box to notify
            ' the customer.
            Dim BOOL As Boolean = mdl_wxxcx_hy_para.order_update_sjdecmoney(lbdjbh.Text, lbhykh.Text, frm.nudval.Value, frm.chksend_msg.Checked)
            If BOOL Then
                Call load_dj_info(lbdjbh.Text)
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub btntj_sp_Click(sender As Object, e As EventArgs) Handles btntj_sp.Click
        Dim curr_index As Integer = -1

        ' With only one row, it is used even when the grid has no current row. Otherwise the
        ' current row is required, and -1 means nothing is selected.
        If DGVgoodslist.Rows.Count = 1 Then
            curr_index = 0
        ElseIf Not IsNothing(DGVgoodslist.CurrentRow) Then
            curr_index = DGVgoodslist.CurrentRow.Index
        End If
        If curr_index = -1 Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim bkid As Long = OC_DbFiledVal_Ret_LongVal(DGVgoodslist.Rows(curr_index).Cells("bkid").Value)
        Dim goodsje As Decimal = OC_DbFiledVal_Ret_DecimalVal(DGVgoodslist.Rows(curr_index).Cells("金额").Value)
        ' The existing comment says the order total is the overall bound. A line discount is
        ' checked against the remaining total so the order cannot go below zero.
        Dim alljine As Decimal = OC_DbFiledVal_Ret_DecimalVal(lbtotalmoney.Text) '总检测，用总减免金额检查
        Dim sp_sjje_old As Decimal = OC_DbFiledVal_Ret_DecimalVal(DGVgoodslist.Rows(curr_index).Cells("减免金额").Value)
        If bkid = 0 Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim frm As New frmset_hyxcx_input_num
        frm.LBmain.Text = "商品减免金额："
        frm.Text = frm.LBmain.Text
        frm.nudval.Minimum = 0
        If goodsje <= alljine + sp_sjje_old Then
            frm.nudval.Maximum = goodsje
        Else
            frm.nudval.Maximum = alljine + sp_sjje_old
        End If

        frm.nudval.Value = sp_sjje_old
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim BOOL As Boolean = mdl_wxxcx_hy_para.order_update_goods_je(lbdjbh.Text, lbhykh.Text, bkid, frm.nudval.Value, frm.chksend_msg.Checked)
            If BOOL Then
                Call load_dj_info(lbdjbh.Text)
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub DGVgoodslist_MouseUp(sender As Object, e As MouseEventArgs) Handles DGVgoodslist.MouseUp
        ' Only a right-click opens the shared grid context handling. Left clicks keep the normal
        ' grid behaviour.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub

    Private Sub dgvjdlist_MouseUp(sender As Object, e As MouseEventArgs) Handles dgvjdlist.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub

    Private Sub btnchg_remark_Click(sender As Object, e As EventArgs) Handles btnchg_remark.Click
        Dim frm As New frmset_hyxcx_input_remark
        frm.rtxremark.Text = rthremark.Text
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The edited remark is saved with the customer-notification choice, and the window
            ' reloads only on success.
            Dim bool As Boolean = mdl_wxxcx_hy_para.order_update_remark(lbdjbh.Text, lbhykh.Text, frm.rtxremark.Text, frm.chksend_msg.Checked)
            If bool Then
                Call load_dj_info(lbdjbh.Text)
            End If
        End If
    End Sub

    Private Sub btnlookhy_Click(sender As Object, e As EventArgs) Handles btnlookhy.Click
        Dim hy As New Class_hy
        hy.OPEN_window_HY_LOOK(lbhykh.Text)
    End Sub

    Private Sub btn_chgto_qxdd_Click(sender As Object, e As EventArgs) Handles btn_chgto_qxdd.Click
        ' If the stage check fails, the window is reloaded, presumably so it shows the order's
        ' current state, and no cancel is attempted.
        If mdl_wxxcx_hy_para.order_check_jd(lbdjbh.Text, lbjd.Text, "") = False Then
            Call load_dj_info(lbdjbh.Text)
            Exit Sub
        End If

        Dim bool As Boolean
        bool = mdl_wxxcx_hy_para.Order_cancel_or_th(lbdjbh.Text)
        If bool Then
            MessageBox.Show("操作完成!")
            Call load_dj_info(lbdjbh.Text)
        End If
    End Sub

    Private Sub btn_chgto_exit_Click(sender As Object, e As EventArgs) Handles btn_chgto_exit.Click
        ' This button runs the same check-then-cancel-or-return sequence as the cancel button.
        If mdl_wxxcx_hy_para.order_check_jd(lbdjbh.Text, lbjd.Text, "") = False Then
            Call load_dj_info(lbdjbh.Text)
            Exit Sub
        End If

        Dim bool As Boolean
        bool = mdl_wxxcx_hy_para.Order_cancel_or_th(lbdjbh.Text)
        If bool Then
            MessageBox.Show("操作完成!")
            Call load_dj_info(lbdjbh.Text)
        End If
    End Sub

    Private Sub btnend_Click(sender As Object, e As EventArgs) Handles btnend.Click
        Try
            If mdl_wxxcx_hy_para.order_check_jd(lbdjbh.Text, lbjd.Text, "") = False Then
                Call load_dj_info(lbdjbh.Text)
                Exit Sub
            End If
            ' The staff permission check comes after the stage check. A false result stops the
            ' handler without a message here.
            If Not Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_其它操作", True, "") Then
                Exit Sub
            End If

            ' The confirmation text warns that finishing creates a retail record and that the
            ' order can no longer be cancelled or returned. Answering No aborts.
            If Windows.Forms.MessageBox.Show("您确认要将订单状态更新为【已完结】吗?" + vbCrLf + _
                                             "完结后:会生成零售记录，不可再取消和退货。", "完结订单", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The wait cursor is reset both after the call and in the Catch block, so an exception
            ' does not leave it showing.
            Me.Cursor = Cursors.WaitCursor
            Dim bool As Boolean
            bool = mdl_wxxcx_hy_para.proc(lbdjbh.Text)
            If bool Then
                ' This reload uses the form's djbh field rather than the label text.
                Call load_dj_info(djbh)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("订单更新进度到【已完结】失败!" + vbCrLf + ex.Message)
        End Try

    End Sub

    Private Sub btnjj_Click(sender As Object, e As EventArgs) Handles btnjj.Click
        Dim bool As Boolean
        Dim post_jsoject As Newtonsoft.Json.Linq.JObject
        Dim post_json As String
        Dim has_json As String
        Dim data As JsonData
        Dim str_msg As String
        Dim str As String = ""

        bool = mdl_wxxcx_hy_para.order_check_jd(lbdjbh.Text, lbjd.Text, "")
        If bool = False Then
            Call load_dj_info(lbdjbh.Text)
            Exit Sub
        End If
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_其它操作", True, "") Then
            Exit Sub
        End If

        Dim frm As New frmselect_cmb
        frm.lbmc.Text = "拒绝说明:"
        frm.Text = "拒绝说明:"
        Fill_Ywdjbz(frm.cmbmc)
        frm.btndjbz_gl.Visible = True
        frm.cmbmc.DropDownStyle = ComboBoxStyle.DropDown
        ' The dropdown allows free text or a preset note filled by Fill_Ywdjbz. Closing the dialog
        ' any way other than OK abandons the rejection.
        If Not frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        str = OC_Str_Rules(frm.cmbmc.Text)

        ' Here bool holds "user answered No", so True means exit.
        bool = Windows.Forms.MessageBox.Show("确认要拒绝吗?" + vbCrLf + vbCrLf + _
                                       "你的拒绝说明是:" + str, "拒绝", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No
        If bool Then
            Exit Sub
        End If
        str = OC_Str_Rules(str)

        ' The request is a JSON object sent through post_wsc. The order number and customer come
        ' from ORDER_INFO, while the operator comes from OC_Curr_Gh.
        post_jsoject = New JObject
        post_jsoject.Add("opertype", "order_jd_to_jj")
        post_jsoject.Add("softid", Class_ocean.SOFTID)
        post_jsoject.Add("order_djbh", mdl_wxxcx_hy_para.ORDER_INFO.djbh)
        post_jsoject.Add("sendid", Class_ocean.SOFTID)
        post_jsoject.Add("recid", mdl_wxxcx_hy_para.ORDER_INFO.hykh)
        post_jsoject.Add("remark", str)
        post_jsoject.Add("operyg", OC_Curr_Gh)

        post_json = post_jsoject.ToString
        has_json = mdl_wxxcx_hy_para.post_wsc(post_json)
        ' The reply is parsed with LitJson. A retval other than "0" is treated as failure, and
        ' errmsg is shown without reloading.
        data = JsonMapper.ToObject(has_json)
        If data("retval") <> "0" Then
            str_msg = data("errmsg")
            MessageBox.Show(str_msg)
            Exit Sub
        End If
        Call load_dj_info(djbh)
    End Sub

    Private Sub btnmsg_send_ytj_Click(sender As Object, e As EventArgs) Handles btnmsg_send_ytj.Click
        If mdl_wxxcx_hy_para.order_check_jd(lbdjbh.Text, lbjd.Text, "") = False Then
            Call load_dj_info(lbdjbh.Text)
            Exit Sub
        End If
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_其它操作", True, "") Then
            Exit Sub
        End If
        ' Both checks must pass before the message menu appears at the cursor. Its items do the
        ' actual sending.
        ContextMenuStrip_msg.Show(Control.MousePosition.X, Control.MousePosition.Y)
    End Sub

    Private Sub 发送订单已受理消息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 发送订单已受理消息ToolStripMenuItem.Click
        Dim str_msg_title As String = "订单已受理"
        Dim bool As Boolean

        If MessageBox.Show("您现在要向客户: " + lbhykh.Text + " 发送【订单已受理】消息吗?", "发送消息", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The title string selects the message sent through msgcent_send, addressed to this
        ' customer and tied to this order number.
        bool = mdl_msgcent.msgcent_send(str_msg_title, lbhykh.Text, lbdjbh.Text, "", "")
        If bool Then
            MessageBox.Show("消息已发送!")
        End If
    End Sub

    Private Sub 发送订单已调价消息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 发送订单已调价消息ToolStripMenuItem.Click
        Dim str_msg_title As String = "订单已调价"
        Dim bool As Boolean

        If MessageBox.Show("您现在要向客户: " + lbhykh.Text + " 发送【订单已调价】消息吗?", "发送消息", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        bool = mdl_msgcent.msgcent_send(str_msg_title, lbhykh.Text, lbdjbh.Text, "", "")
        If bool Then
            MessageBox.Show("消息已发送!")
        End If
    End Sub

    Private Sub 发送活动消息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 发送活动消息ToolStripMenuItem.Click
        ' The send window takes an array of recipients. Here it holds just this order's customer.
        Dim arr(0) As String

        arr(0) = lbhykh.Text

        Dim frm As New frmset_hyxcx_msgcent_send(arr)

        ' The window is shown only if it still exists and was not disposed during construction.
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
    End Sub

    Private Sub 查看客户消息历史ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看客户消息历史ToolStripMenuItem.Click
        Call mdl_msgcent.window_msgcent_history_open(lbhykh.Text)
    End Sub

    Private Sub BtnPrn_pt_Click(sender As Object, e As EventArgs) Handles btnprn_pt.Click
        ' The print window receives the group-buy grid and a key built from this form's name and
        ' the grid's name.
        Dim frm As New frmprndgv(dgvpt, Me.Name + "." + dgvpt.Name, "拼团订单", "")
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub DGVpt_DoubleClick(sender As Object, e As EventArgs) Handles dgvpt.DoubleClick
        ' A double-click reuses the view button's logic.
        Call btnlookptdj_Click(Me, Nothing)
    End Sub

    Private Sub btnlookptdj_Click(sender As Object, e As EventArgs) Handles btnlookptdj.Click
        Dim djbh As String
        If dgvpt.Rows.Count = 0 Then
            Exit Sub
        End If

        If Not IsNothing(dgvpt.CurrentRow) Then
            ' The selected row's order number is opened through Look_dj. Afterwards this window's
            ' own order is reloaded.
            djbh = dgvpt.CurrentRow.Cells("单据编号").Value.ToString
            Call mdl_wxxcx_hy_para.Look_dj(djbh)
            Call load_dj_info(lbdjbh.Text)
        End If

    End Sub

    Private Sub load_order_get_pt_djlist_form_order_djbh(ByVal djbh As String)
        Try
            Dim dt As New DataTable
            Dim bool As Boolean
            bool = mdl_wxxcx_hy_para.order_get_pt_djlist_form_order_djbh(djbh, dt)
            ' When no group-buy list is returned, the panel and grid are hidden and the grid is
            ' left unbound.
            If bool = False Then
                panpt.Visible = False
                dgvpt.Visible = False
                Exit Sub
            End If

            dgvpt.DataSource = dt

            ' Fonts are applied here only once the form is visible. Before the first display, the
            ' Shown handler applies them instead.
            If Me.Visible Then
                Call dgvpt_myorder_font()
            End If
        Catch ex As Exception
            '异常
            MessageBox.Show("拼团订单读取失败!" + vbCrLf + ex.Message)
        Finally
            '结束
        End Try
    End Sub

    Private Sub dgvpt_myorder_font()
        Dim i As Integer
        For i = 0 To dgvpt.Rows.Count - 1
            ' The row whose order number matches this window's order is shown in bold, and every
            ' other row is reset to regular. Columns are then resized to fit the fonts.
            If dgvpt.Rows(i).Cells("单据编号").Value.ToString = lbdjbh.Text Then
                dgvpt.Rows(i).DefaultCellStyle.Font = New Font("宋体", 9, FontStyle.Bold)
            Else
                dgvpt.Rows(i).DefaultCellStyle.Font = New Font("宋体", 9)
            End If
        Next
        dgvpt.AutoResizeColumns()
    End Sub

    Private Sub frmset_hyxcx_order_info_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call dgvpt_myorder_font()
    End Sub

    Private Sub btntalk_Click(sender As Object, e As EventArgs) Handles btntalk.Click
        Call mdl_wxxcx_hy_para.window_talk_open(lbhykh.Text)
    End Sub

    Private Sub btnchg_ckname_Click(sender As Object, e As EventArgs) Handles btnchg_ckname.Click
        Dim frm As New FrmSelect_Info("仓库", lbckname.Text, Nothing)
        Dim bool As Boolean
        If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            If (frm.cmblb.Text = lbckname.Text) Then
                Exit Sub
            End If

            bool = mdl_wxxcx_hy_para.order_update_ck(lbdjbh.Text, frm.cmblb.Text)
            If bool Then
                Call load_dj_info(lbdjbh.Text)
            End If
        End If
    End Sub

    Private Sub btnchg_address_Click(sender As Object, e As EventArgs) Handles btnchg_address.Click
        ' An empty delivery mode means the order's shipping method is unknown, so the address
        ' cannot be edited.
        If psmode = "" Then
            MessageBox.Show("订单的发货方式读取失败!")
            Exit Sub
        End If

        ' For delivery or courier orders, the address editor is prefilled from ORDER_INFO and the
        ' window reloads when it returns OK. Every other mode falls through to choosing a pickup
        ' store.
        If psmode = "配送" Or psmode = "快递" Then
            Dim frm As New frmset_hyxcx_order_chg_sj_address(lbdjbh.Text, mdl_wxxcx_hy_para.ORDER_INFO.rec_she, mdl_wxxcx_hy_para.ORDER_INFO.rec_shi, _
                                                             mdl_wxxcx_hy_para.ORDER_INFO.rec_qu, mdl_wxxcx_hy_para.ORDER_INFO.rec_address, _
                                                             mdl_wxxcx_hy_para.ORDER_INFO.rec_xm, mdl_wxxcx_hy_para.ORDER_INFO.rec_sj, _
                                                             mdl_wxxcx_hy_para.ORDER_INFO.rec_tel)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call load_dj_info(lbdjbh.Text)
            End If
            Exit Sub
        End If

        Dim frm2 As New frmset_hyxcx_zt_address_list
        Dim str_ztdz_id As String
        Dim bool As Boolean

        '自提，选择门店地址
        frm2.Set_Window_Work_State("单选")
        frm2.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        bool = frm2.ShowDialog = Windows.Forms.DialogResult.OK
        If bool Then
            str_ztdz_id = frm2.select_address_id
            ' An OK result with no store selected changes nothing.
            If str_ztdz_id = "" Then Exit Sub
            bool = mdl_wxxcx_hy_para.order_chg_ztdz(lbdjbh.Text, lbhykh.Text, str_ztdz_id)
            If bool Then
                Call load_dj_info(lbdjbh.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking either the name label or the number label opens the same detail window for the
    ''' number shown.
    ''' </summary>
    Private Sub lbsd_djbh_Click(sender As Object, e As EventArgs) Handles lbsd_mc.Click, lbsd_djbh.Click
        Dim frm As New frmset_hyxcx_sd_info(lbsd_djbh.Text)
        frm.ShowDialog()
    End Sub


    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
    End Sub

    Public Sub Prn_Dj(Optional ByVal _PrinterName As String = "", Optional _Edit_Flag As Boolean = False, Optional _FrxFilename As String = "")
        ' The report data is a DataSet with two named tables registered with FastReport. The
        ' template refers to the company-info table and the order-summary table by these names.
        Dim ds As New DataSet
        Dim dt_gsxx As New DataTable '公司信息
        Dim dt_djhz As New DataTable '单据汇总

        dt_gsxx.TableName = "公司信息"
        ds.Tables.Add(dt_gsxx)

        dt_djhz.TableName = "单据汇总"
        ds.Tables.Add(dt_djhz)

        Call Prn_Fill_Gsxx(dt_gsxx)
        Dt_Add_ColAndVal_Str(dt_djhz, "订单单号", lbdjbh.Text)
        ' The creation time text is parsed into a date and reformatted with OC_format_Date before
        ' printing.
        Dt_Add_ColAndVal_Str(dt_djhz, "下单时间", OC_DbFiledVal_Ret_DateVal(lbcreattime.Text).ToString(OC_format_Date))
        Dt_Add_ColAndVal_Str(dt_djhz, "收件地址", lbrec_sheshiqu.Text + lbrec_address.Text)
        Dt_Add_ColAndVal_Str(dt_djhz, "收件人姓名", lbrec_xm.Text)
        Dt_Add_ColAndVal_Str(dt_djhz, "收件电话", lbrec_tel.Text)
        Dt_Add_ColAndVal_Str(dt_djhz, "物流公司", lbsend_gs.Text)
        Dt_Add_ColAndVal_Str(dt_djhz, "物流单号", lbsend_dh.Text)
        Dt_Add_ColAndVal_Str(dt_djhz, "客户留言", rthremark.Text)
        Dt_Add_ColAndVal_Str(dt_djhz, "合计金额", lbtotalmoney.Text)

        Using FR As New Report

        FR.RegisterData(ds)

        ' FastReport's own print dialog is turned off. Printer and copies come from this code or
        ' from frmprndj.
        FR.PrintSettings.ShowDialog = False

        ' In edit mode the given template is opened in the FastReport designer and nothing is
        ' printed. Leaving the Using block disposes the report.
        If _Edit_Flag Then
            FR.Load(_FrxFilename)
            FR.Design()
            Exit Sub
        End If

        FR.Load(Application.StartupPath + "\" + LOC_Str_PrnFile_wsc_order)
        FR.PrintSettings.ShowDialog = False '可以修改打印份数//并且不需要设置也可以打印多份
        ' With no printer name, the user picks the template, printer, copies and preview in
        ' frmprndj. The chosen template then replaces the default loaded above.
        If _PrinterName = "" Then
            Dim frm As frmprndj
            frm = New frmprndj(Nothing, Application.StartupPath + "\" + LOC_Str_PrnFile_wsc_order, "")
            frm.btnoutxls.Visible = False
            If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            FR.Load(Application.StartupPath + "\" + frm.cmbprnfilename.Text)
            FR.PrintSettings.Printer = frm.CmbPrinter.Text
            FR.PrintSettings.Copies = CInt(frm.NUDcopierNum.Value)
            ' Preview shows the report and returns without calling Print.
            If frm.Pre_Flag Then
                FR.Show(True)
                Exit Sub
            End If
        Else
            ' With a printer name given, the default template prints straight to that printer.
            FR.PrintSettings.Printer = _PrinterName
        End If

        FR.Print()
        End Using
    End Sub

End Class
