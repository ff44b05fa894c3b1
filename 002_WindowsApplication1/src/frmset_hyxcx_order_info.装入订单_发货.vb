' Shows one online-store order on this form and offers the actions allowed for its current
' progress state. load_dj_info reads the order into the shared
' HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO and copies its fields into labels. It then fills the
' progress and goods grids, and shows only the buttons that fit the progress label. The action
' handlers read the order number, member card, progress and delivery mode back from those labels
' rather than from ORDER_INFO, so load_dj_info must have run before any of them. Each action that
' changes the order ends by calling load_dj_info again, which refreshes labels, grids and buttons
' together. Option Compare Text makes every string comparison here, including the Select Case
' checks on mode and progress, a text comparison rather than a binary one.
Option Compare Text

Partial Public Class frmset_hyxcx_order_info
    Inherits System.Windows.Forms.Form

#Region "load_dj_info"
    ''' <summary>
    ''' Entry point for showing an order, and also the refresh path used after every change; callers
    ''' pass lbdjbh.Text to reload the same order.
    ''' </summary>
    Public Sub load_dj_info(ByVal _djbh As String)
        djbh = _djbh
        '先清除表格等
        '======================
        clear_val()

        '读取单据数据
        '=========================
        If HY_wxxcx.mdl_wxxcx_hy_para.Order_info_read(djbh) = False Then
            MessageBox.Show("订单读取失败!")
            Me.Close()
            Exit Sub
        End If
        If IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO) Then
            MessageBox.Show("订单读取失败!")
            Me.Close()
            Exit Sub
        End If
        ' The same handler serves btnsend whatever its caption; 配送 orders get "订单发货", and every
        ' other mode gets the "待提货" caption.
        If HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.psmode = "配送" Then
            btnsend.Text = "订单发货"
        Else
            btnsend.Text = "改进度：待提货"
        End If
        '先处理头数据
        '==================================
        lbckname.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.ckname
        lbstorename.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.storename
        lbhykh.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.hykh
        lbjd.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jd_state
        lbdjbh.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.djbh
        lbcreattime.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.creattime
        lbpaymode.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.paymode
        lbinvoice.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.invoice
        lbpsmode.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.psmode
        ' Money fields use the order_je_xsd format string, while the points count at the next line
        ' uses the global numeric format instead.
        lbpsmoney.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.psmoney.ToString(order_je_xsd)
        lbjf_dec_money.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jf_dec_money.ToString(order_je_xsd)
        lbjf_use_num.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jf_use_num.ToString(Mdl_全局变量.OC_format_Num)
        lbsjdecmoney.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sjdecmoney.ToString(order_je_xsd)
        lbsjdjj_dec_money.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sjdjj_dec_money.ToString(order_je_xsd)
        lbsjdjj_use_name.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sjdjj_use_name
        lbsjdjj_use_code.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sjdjj_use_code
        lbsale_djbh.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sale_djbh
        lbtotalmoney.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.totalmoney.ToString(order_je_xsd)
        lbthmoney.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.thmoney.ToString(order_je_xsd)
        rthremark.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.remark
        ' The delivery mode is also kept in the form-level psmode field for use outside this
        ' method.
        psmode = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.psmode
        ' The address block depends on two things. When sd_djbh is empty, 自提 shows the pickup
        ' (zt_) fields and any other mode shows the recipient (rec_) fields. When sd_djbh is set,
        ' 配送 and 自提 both show zt_ fields and 快递 shows rec_ fields. Example: sd_djbh "" with mode
        ' 快递 takes the Else branch and shows rec_she , rec_shi , rec_qu.
        If HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_djbh = "" Then
            If HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.psmode = "自提" Then
                lbaddress_title.Text = "提货地址:"
                lbrec_sheshiqu.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_she & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_shi & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_qu
                lbrec_address.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_address
                lbrec_xm_tel_sj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_lxr & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_tel

                lbrec_xm.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_lxr
                lbrec_tel.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_tel
            Else
                lbaddress_title.Text = "收件地址:"
                lbrec_sheshiqu.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_she & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_shi & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_qu
                lbrec_address.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_address
                ' The combined name-mobile-phone text built here is what btnrec_copy later puts on
                ' the clipboard.
                lbrec_xm_tel_sj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_xm & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_sj & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_tel
                lbrec_xm.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_xm
                lbrec_tel.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_sj & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_tel
            End If
        Else
            Select Case HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.psmode
                Case "配送"
                    lbaddress_title.Text = "配送地址:"
                    lbrec_sheshiqu.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_she & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_shi & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_qu
                    lbrec_address.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_address
                    lbrec_xm_tel_sj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_lxr & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_tel

                    lbrec_xm.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_lxr
                    lbrec_tel.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_tel
                Case "自提"
                    lbaddress_title.Text = "提货地址:"
                    lbrec_sheshiqu.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_she & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_shi & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_qu
                    lbrec_address.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_address
                    lbrec_xm_tel_sj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_lxr & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_tel

                    lbrec_xm.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_lxr
                    lbrec_tel.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.zt_tel
                Case "快递"
                    lbaddress_title.Text = "收件地址:"
                    lbrec_sheshiqu.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_she & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_shi & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_qu
                    lbrec_address.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_address
                    lbrec_xm_tel_sj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_xm & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_sj & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_tel
                    lbrec_xm.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_xm
                    lbrec_tel.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_sj & " , " & HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.rec_tel
                ' A mode other than the three listed leaves the address title, name and phone
                ' labels unchanged.
                Case Else
            End Select

        End If

        lbsend_gs.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.send_gs
        lbsend_dh.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.send_dh
        lbsend_sj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.send_sj

        lbsd_djbh.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_djbh
        lbsd_mc.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_mc
        lbsd_xx.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_xx
        lbsd_xsxm.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_xsxm
        lbsd_xsdh.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_xsdh
        lbsd_xsnj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_xsnj
        lbsd_xsbj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sd_xsbj

        ' Only the value 1 ticks the lock box; any other value leaves it clear.
        If HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.lock = 1 Then
            chklock.Checked = True
        Else
            chklock.Checked = False
        End If
        lblocksj.Text = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.locksj
        '填充单据表格
        '---------------------------------------------------------------------
        load_jdlist(False)
        load_goodslist(False)
        '=======================
        '控制按钮
        btntj_psmoney.Visible = False
        btntj_sjdecmoney.Visible = False
        btntj_sp.Visible = False
        btnsend.Visible = False
        btnth.Visible = False
        btnrec.Visible = False
        Btndel.Visible = False
        btnchg_remark.Visible = False
        panthmoney.Visible = False
        btnend.Visible = False
        btn_chgto_qxdd.Visible = False
        btn_chgto_exit.Visible = False

        btnjj.Visible = False
        btnchg_ckname.Visible = False
        btnchg_address.Visible = False
        发送订单已受理消息ToolStripMenuItem.Visible = False
        发送订单已调价消息ToolStripMenuItem.Visible = False
        发送活动消息ToolStripMenuItem.Visible = True
        ' lbjd.Text was set from ORDER_INFO.jd_state above, so this switches on the freshly read
        ' state. An unlisted state leaves all these buttons hidden, with only the activity-message
        ' menu item shown.
        Select Case lbjd.Text
            Case "拼团中"
                btnchg_remark.Visible = True
                btnchg_ckname.Visible = True
                btnchg_address.Visible = True

            Case "待支付"
                btntj_psmoney.Visible = True
                btntj_sjdecmoney.Visible = True
                btntj_sp.Visible = True
                btnchg_remark.Visible = True
                btn_chgto_qxdd.Visible = True
                发送订单已调价消息ToolStripMenuItem.Visible = True
                btnchg_ckname.Visible = True
                btnchg_address.Visible = True

            Case "待发货"
                btnsend.Visible = True
                btnchg_remark.Visible = True
                btn_chgto_qxdd.Visible = True
                发送订单已受理消息ToolStripMenuItem.Visible = True
                btnchg_ckname.Visible = True
                btnchg_address.Visible = True

            Case "待收货"
                btnrec.Visible = True
                btn_chgto_qxdd.Visible = True
                btnchg_ckname.Visible = True
                btnchg_address.Visible = True

            Case "待提货"
                btnth.Visible = True
                btn_chgto_qxdd.Visible = True
                btnchg_ckname.Visible = True
                btnchg_address.Visible = True

            Case "已收货"
                btn_chgto_exit.Visible = True
                btnend.Visible = True
                btnchg_ckname.Visible = True
            Case "已取消"
                Btndel.Visible = True

            Case "已退货"

                panthmoney.Visible = True
            ' btnjj serves two cases and only its caption tells them apart, refusing either a
            ' cancel request or a return request.
            Case "申请取消"
                btn_chgto_qxdd.Visible = True
                btnjj.Visible = True
                btnjj.Text = "拒绝取消订单"
                btnchg_ckname.Visible = True
            Case "申请退货"
                btn_chgto_exit.Visible = True
                btnjj.Visible = True
                btnjj.Text = "拒绝退货"
                btnchg_ckname.Visible = True

            Case Else
        End Select

        ' Runs last, after the header and grids are in place, loading the list tied to this order
        ' number.
        load_order_get_pt_djlist_form_order_djbh(djbh)

    End Sub
#End Region

#Region "load_jdlist"
    ''' <summary>
    ''' Builds a three-column table (date, progress, remark) and hands it to Class_SQLRD_DT_DGV for
    ''' display. With init_flag True it jumps past the row loop, so the grid shows headers only,
    ''' which is how clear_val empties it.
    ''' </summary>
    Private Sub load_jdlist(ByVal init_flag As Boolean)
        Dim dgv As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV

        '建表头
        Dim bd_dt As DataTable = New DataTable
        bd_dt.Columns.Add("日期", GetType(System.String))
        bd_dt.Columns.Add("进度", GetType(System.String))
        bd_dt.Columns.Add("备注", GetType(System.String))

        Dim i As Integer, j As Integer
        Dim dr As DataRow
        If init_flag = True Then
            GoTo init_dgv
        End If
        ' A Nothing jdlist yields an empty grid; otherwise every element from index 0 to
        ' GetUpperBound(0) becomes one row.
        If Not IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jdlist) Then
            For i = 0 To HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jdlist.GetUpperBound(0)
                With HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jdlist(i)
                    dr = bd_dt.NewRow
                    dr("日期") = .rqsj
                    dr("进度") = .name
                    dr("备注") = .remark
                    bd_dt.Rows.Add(dr)
                End With
            Next
        End If
init_dgv:
        dgv.T_Dt = bd_dt
        dgv.T_Dgv = dgvjdlist

        dgv.T_Sumcol_Text = "" '要求合计的列
        dgv.T_Sumcol_hjcols = New String() {}   '要进行合计的列

        dgv.T_Add_NO = True
        dgv.T_RowHeadersVisible = True

        ' Form name plus grid name gives each grid its own table name, for example the form name
        ' followed by "dgvjdlist".
        dgv.T_table_Name = Me.Name & dgvjdlist.Name

        dgv.OC_Dt_To_Dgv()

    End Sub
#End Region

#Region "load_goodslist"
    ''' <summary>
    ''' Same pattern as load_jdlist for the goods lines, with typed Int64 and Decimal columns. The
    ''' bkid column is what Look_Doc reads to open a product.
    ''' </summary>
    Private Sub load_goodslist(ByVal init_flag As Boolean)
        Dim dgv As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV

        '建表头
        Dim bd_dt As DataTable = New DataTable
        bd_dt.Columns.Add("bkid", GetType(System.Int64))
        bd_dt.Columns.Add("条形码", GetType(System.String))
        bd_dt.Columns.Add("品名", GetType(System.String))
        bd_dt.Columns.Add("单位", GetType(System.String))

        bd_dt.Columns.Add("订购规格", GetType(System.String))
        bd_dt.Columns.Add("单价", GetType(System.Decimal))
        bd_dt.Columns.Add("折扣", GetType(System.Decimal))
        bd_dt.Columns.Add("售价", GetType(System.Decimal))


        bd_dt.Columns.Add("数量", GetType(System.Decimal))
        bd_dt.Columns.Add("金额", GetType(System.Decimal))
        bd_dt.Columns.Add("减免金额", GetType(System.Decimal))
        bd_dt.Columns.Add("实收金额", GetType(System.Decimal))
        bd_dt.Columns.Add("备注", GetType(System.String))

        bd_dt.Columns.Add("出版社", GetType(System.String))
        bd_dt.Columns.Add("版次", GetType(System.String))
        bd_dt.Columns.Add("著作", GetType(System.String))
        bd_dt.Columns.Add("库位", GetType(System.String))

        Dim i As Integer, j As Integer
        Dim dr As DataRow
        If init_flag = True Then
            GoTo init_dgv
        End If
        If Not IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.goodslist) Then
            For i = 0 To HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.goodslist.GetUpperBound(0)
                With HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.goodslist(i)
                    dr = bd_dt.NewRow
                    dr("bkid") = .bkid
                    dr("条形码") = .txm
                    dr("品名") = .cpname
                    dr("单位") = .dw
                    dr("订购规格") = .ggmc
                    dr("备注") = .bz

                    dr("单价") = .soudj
                    dr("折扣") = .zk
                    dr("售价") = .zhdj

                    dr("数量") = .num
                    dr("金额") = .spsoumoney
                    dr("减免金额") = .spdecmoney
                    dr("实收金额") = .spssmoney

                    dr("出版社") = .cbs
                    dr("著作") = .zhuzuo
                    dr("版次") = .bc
                    ' The storage location is looked up per row for the current store through
                    ' class_kw, so there is one lookup for each goods line.
                    dr("库位") = class_kw.SP_get_kwmc_str(.bkid, Mdl_全局变量.OC_Curr_StoreName)

                    bd_dt.Rows.Add(dr)
                End With
            Next
        End If
init_dgv:
        dgv.T_Dt = bd_dt
        dgv.T_Dgv = DGVgoodslist

        dgv.T_Sumcol_Text = "" '要求合计的列
        dgv.T_Sumcol_hjcols = New String() {}   '要进行合计的列

        dgv.T_Add_NO = True
        dgv.T_RowHeadersVisible = True

        dgv.T_table_Name = Me.Name & DGVgoodslist.Name

        dgv.OC_Dt_To_Dgv()

    End Sub
#End Region

#Region "clear_val"
    ''' <summary>
    ''' Blanks the main header labels and, through the True flag, resets both grids to header-only
    ''' tables.
    ''' </summary>
    Private Sub clear_val()
        lbjd.Text = ""
        lbdjbh.Text = ""
        lbcreattime.Text = ""
        lbpaymode.Text = ""
        lbinvoice.Text = ""
        lbpsmode.Text = ""

        lbpsmoney.Text = ""
        lbjf_dec_money.Text = ""
        lbjf_use_num.Text = ""

        lbsjdecmoney.Text = ""
        lbsjdjj_dec_money.Text = ""
        lbsjdjj_use_name.Text = ""
        lbsjdjj_use_code.Text = ""
        lbtotalmoney.Text = ""
        rthremark.Text = ""

        lbrec_sheshiqu.Text = ""
        lbrec_address.Text = ""
        lbrec_xm_tel_sj.Text = ""

        lbsend_gs.Text = ""
        lbsend_dh.Text = ""
        lbsend_sj.Text = ""

        '清除表格数据
        '========================
        load_jdlist(True)
        load_goodslist(True)
    End Sub
#End Region


    '复制发货单号
    '=============================
    Private Sub btnsend_dh_copy_Click(sender As Object, e As EventArgs) Handles btnsend_dh_copy.Click
        Clipboard.SetDataObject(lbsend_dh.Text)
    End Sub
    '复制客户地址
    '===========================================
    Private Sub btnrec_copy_Click(sender As Object, e As EventArgs) Handles btnrec_copy.Click
        ' Joins region, street address and the name-phone text with " , ". Example: "A , B , C"
        ' plus "D" plus "E , F , G" copies as "A , B , C , D , E , F , G".
        Dim s_str As String
        s_str = (lbrec_sheshiqu.Text & " , " & lbrec_address.Text & " , " & lbrec_xm_tel_sj.Text)
        Clipboard.SetDataObject(s_str)
    End Sub

    '复制订单号
    '============================================
    Private Sub btndjbh_copy_Click(sender As Object, e As EventArgs) Handles btndjbh_copy.Click
        Clipboard.SetDataObject(lbdjbh.Text)
    End Sub

#Region "复制对应销售单号"
    Private Sub btnsale_djbh_copy_Click(sender As Object, e As EventArgs) Handles btnsale_djbh_copy.Click
        Clipboard.SetDataObject(lbsale_djbh.Text)

    End Sub
#End Region

    '删除订单
    '=================================
	Private Sub Btndel_Click(sender As Object, e As EventArgs) Handles Btndel.Click
		' The order's progress is checked against the shown label before deleting. On failure the
		' order is reloaded so the form shows the current state, and nothing is deleted.
		If Not HY_wxxcx.mdl_wxxcx_hy_para.order_check_jd(lbdjbh.Text, lbjd.Text, "") Then
			load_dj_info(lbdjbh.Text)
			Return
		End If
		If MessageBox.Show("你确认现在要删除这张订单吗?", "删除", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
			Return
		End If
		' The form closes only when deletion reports True; on False it stays open with no message
		' from this method.
		If HY_wxxcx.mdl_wxxcx_hy_para.Order_del(lbdjbh.Text) = True Then
			MessageBox.Show("删除完成!")
			Me.Close()
		End If
	End Sub

#Region "发货"
	''' <summary>
	''' One handler serves the ship, pickup and receive buttons. It first confirms the shown
	''' progress still holds, then requires the "微商城_订单_其它操作" staff permission before opening the
	''' progress-change dialog.
	''' </summary>
	Private Sub btnsend_Click(sender As Object, e As EventArgs) Handles btnth.Click, btnrec.Click, btnsend.Click
		If Not HY_wxxcx.mdl_wxxcx_hy_para.order_check_jd(lbdjbh.Text, lbjd.Text, "") Then
			load_dj_info(lbdjbh.Text)
			Return
		End If
		If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then Exit Sub
		Dim s_dh_arr() As String
		Dim hy_kh_arr() As String
		Dim jd_arr() As String
		Dim psmode_arr() As String
		Dim s_msg As String = ""
		' The progress-change dialog takes four parallel arrays, one entry per order; this form
		' always passes a single order.
		s_dh_arr = {lbdjbh.Text}
		hy_kh_arr = {lbhykh.Text}
		jd_arr = {lbjd.Text}
		psmode_arr = {lbpsmode.Text}
		Dim frm_jdchg As frmset_hyxcx_order_jd_chg = New frmset_hyxcx_order_jd_chg(s_dh_arr, hy_kh_arr, jd_arr, psmode_arr)
		' The order is reloaded only when the dialog returns OK. The dialog is disposed afterwards
		' because ShowDialog does not dispose the form on close.
		If frm_jdchg.ShowDialog = Windows.Forms.DialogResult.OK Then
			load_dj_info(lbdjbh.Text)
		End If
		frm_jdchg.Dispose()
	End Sub
#End Region

#Region "打印进度表"
    Private Sub BtnPrn_jdlist_Click(sender As Object, e As EventArgs) Handles btnprn_jdlist.Click
        ' The print dialog receives the grid itself plus a key built from form and grid name, and
        ' is disposed after its modal run.
        Dim frm1 As New frmprndgv(dgvjdlist, "" & Name & "." & dgvjdlist.Name, "订单进度", "")
        If frm1 Is Nothing OrElse frm1.IsDisposed Then
            Exit Sub
        End If
        frm1.ShowDialog()
        frm1.Dispose()
    End Sub
#End Region

#Region "打印商品明细"
    Private Sub BtnPrn_goodslist_Click(sender As Object, e As EventArgs) Handles btnprn_goodslist.Click
        Dim frm1 As New frmprndgv(DGVgoodslist, "" & Name & "." & DGVgoodslist.Name, "订单商品明细", "")
        If frm1 Is Nothing OrElse frm1.IsDisposed Then
            Exit Sub
        End If
        frm1.ShowDialog()
        frm1.Dispose()
    End Sub
#End Region

#Region "查看商品"
    Private Sub btnlooksp_Click(sender As Object, e As EventArgs) Handles btnlooksp.Click
        Look_Doc()
    End Sub
    Private Sub Look_Doc()
        ' A selected row is required. Its bkid cell is converted with CLng and passed to the
        ' product viewer.
        If Me.DGVgoodslist.CurrentRow Is Nothing Then
            MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim class_sp As New Class_SP

        class_sp.OPEN_window_SP_Look(CLng(Me.DGVgoodslist.Rows(DGVgoodslist.CurrentRow.Index).Cells("bkid").Value))
    End Sub
#End Region

#Region "关闭"
    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
#End Region

#Region "刷新"
    ''' <summary>
    ''' Refresh simply rereads the order whose number is on screen.
    ''' </summary>
    Private Sub btnfk_find_Click(sender As Object, e As EventArgs) Handles btnfk_find.Click
        load_dj_info(lbdjbh.Text)
    End Sub
#End Region

#Region "调整配送金额"
    ''' <summary>
    ''' A numeric input dialog collects the new delivery fee. NumericUpDown accepts only values
    ''' between its Minimum 0 and Maximum 1000, so the fee parsed from lbpsmoney must fall in that
    ''' range when it is assigned.
    ''' </summary>
    Private Sub btntj_psmoney_Click(sender As Object, e As EventArgs) Handles btntj_psmoney.Click
        Dim frm1 As New frmset_hyxcx_input_num
        frm1.LBmain.Text = "配送金额："

        frm1.Text = frm1.LBmain.Text
        frm1.nudval.Minimum = 0
        frm1.nudval.Maximum = 1000
        frm1.nudval.Value = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(lbpsmoney.Text)
        If frm1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Sends order number, member card, new fee and the notify-customer flag; the form
            ' reloads only when the update returns True.
            If HY_wxxcx.mdl_wxxcx_hy_para.order_update_psmoney(lbdjbh.Text, lbhykh.Text, frm1.nudval.Value, frm1.chksend_msg.Checked) = True Then
                '刷新
                '-------------------------------------------------------------
                load_dj_info(lbdjbh.Text)
            End If
        End If
        frm1.Dispose()
    End Sub
#End Region

End Class
