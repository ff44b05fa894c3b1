' Dialog that moves one or more orders to their next progress stage. The constructor takes
' parallel arrays of order numbers, member cards, current stages and delivery modes, shows only
' the first element of each, and hides the order-info panel when more than one order is passed. On
' Shown, the current stage picks the new stage and whether shipping details are needed. OK posts
' one JSON request per order and stops at the first failure; when every order succeeds it closes
' with DialogResult.OK.
Option Compare Text
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq

Public Class frmset_hyxcx_order_jd_chg
    Dim djbh() As String = Nothing
    Dim hykh() As String = Nothing
    Dim jdname_curr() As String = Nothing
    Dim psmode() As String = Nothing
    ''' <summary>
    ''' Every array must be non-empty, since element 0 is read here. btnok also reads _hykh by each
    ''' index of _djbh, so it must be at least as long.
    ''' </summary>
    Sub New(ByVal _djbh() As String, ByVal _hykh() As String, ByVal _jdname_curr() As String, ByVal _psmode() As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        djbh = _djbh
        hykh = _hykh
        jdname_curr = _jdname_curr
        psmode = _psmode
        lbdjbh.Text = djbh(0)
        lbhykh.Text = hykh(0)
        lbjdname_curr.Text = jdname_curr(0)
        lbpsmode.Text = psmode(0)
        If djbh.Count > 1 Then
            paddjinfo.Visible = False
        Else
            paddjinfo.Visible = True
        End If
        Fill_Ywdjbz(cmbremark)
        '填充物流公司
        Fill_send_gs(cmbsend_gs)
    End Sub


    Private Sub frmset_hyxcx_order_jd_chg_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Stage mapping: awaiting shipment goes to awaiting receipt when the mode is delivery or
        ' courier, and to awaiting pickup otherwise. Awaiting receipt or pickup goes to received.
        ' Any other stage leaves the new-stage label and the shipping panel as the designer set
        ' them.
        Select Case lbjdname_curr.Text
            Case "待发货"
                If Me.lbpsmode.Text = "配送" Or Me.lbpsmode.Text = "快递" Then
                    Me.pansend.Visible = True
                    Me.lbjdname_new.Text = "待收货"
                Else
                    Me.pansend.Visible = False
                    Me.lbjdname_new.Text = "待提货"
                End If
            Case "待收货", "待提货"
                Me.pansend.Visible = False
                Me.lbjdname_new.Text = "已收货"
        End Select
    End Sub

   

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        If Me.pansend.Visible = True Then
            ' The carrier and tracking number are required only when the shipping panel is shown,
            ' which happens only for shipped orders.
            If Me.cmbsend_gs.Text = "" Or Me.txtsend_dh.Text = "" Then
                MessageBox.Show("请先填写发货物流信息!")
                Return
            End If
        End If
        If djbh.Count = 1 Then
            If MessageBox.Show("确认要更改进度吗?", "更改进度", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return
            End If
        Else
            If MessageBox.Show("确认要更改进度吗?" & vbCrLf & vbCrLf & "批量更新订单数:" & djbh.Count.ToString, "更改进度", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return
            End If
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Orders are posted one by one in array order. If one fails, the orders before it stay
            ' updated and the dialog stays open.
            For i As Integer = 0 To djbh.GetUpperBound(0)
                Dim jsonObject As New JObject
                ' The operation type comes from the first order's stage label and is used for
                ' every order in the batch.
                Select Case lbjdname_curr.Text
                    Case "待发货"
                        jsonObject.Add("opertype", "order_jd_to_send")
                    Case "待提货", "待收货"
                        jsonObject.Add("opertype", "order_jd_to_already_rec")
                End Select
                jsonObject.Add("softid", Class_ocean.SOFTID)
                jsonObject.Add("order_djbh", djbh(i))
                jsonObject.Add("jdname", lbjdname_new.Text)
                jsonObject.Add("sendid", Class_ocean.SOFTID)
                jsonObject.Add("recid", hykh(i))

                jsonObject.Add("remark", cmbremark.Text)
                ' Shipping fields are sent even when the panel is hidden, and may then be empty.
                jsonObject.Add("send_gs", Me.cmbsend_gs.Text)
                jsonObject.Add("send_dh", Me.txtsend_dh.Text)
                jsonObject.Add("send_sj", Me.DTPrq_send_rqsj.Value.ToString(OC_format_DateTime))
                jsonObject.Add("operyg", OC_Curr_Gh)
                Dim str_json As String = HY_wxxcx.mdl_wxxcx_hy_para.post_wsc(jsonObject.ToString)
                Dim data As LitJson.JsonData = LitJson.JsonMapper.ToObject(str_json)
                ' A retval of "0" means success. Any other value shows errmsg and stops the loop.
                If data("retval") <> "0" Then
                    Dim errstr As String = data("errmsg")
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("订单:" & djbh(i) & " 失败!" & vbCrLf & errstr)
                    Return
                End If
            Next
            Me.Cursor = Cursors.Default
            MessageBox.Show("更新完成!")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("更新进度失败!" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btndjbz_gl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndjbz_gl.Click
        ' The typed remark is kept so that refilling the list after editing remarks does not wipe
        ' it.
        Dim str As String = cmbremark.Text
        MyProg.Mdl_公共子程序.Set_info("业务单据的备注")
        Fill_Ywdjbz(Me.cmbremark)
        cmbremark.Text = str
    End Sub
End Class
