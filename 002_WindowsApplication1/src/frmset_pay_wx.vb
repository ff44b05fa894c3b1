Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmset_pay_wx

    Private Sub btntestpay_Click(sender As System.Object, e As System.EventArgs) Handles btntestpay.Click
        If txtwxzh.Text = "" Then
            MessageBox.Show("请先输入微信支付商户号!")
            Exit Sub
        End If
        Try
            Dim total_amt As String = "0.01"
            If String.IsNullOrEmpty(total_amt) Then
                MessageBox.Show("请输入商品总金额！")
                Exit Sub
            End If

            ' Charges 0.01 as a test. An empty result shows no message, and only the 支付宝 case
            ' reports a trade number.
            Dim result As String = Pay(CDec(total_amt), "")
            Select Case result
                Case ""
                Case "支付宝"
                    MessageBox.Show("支付宝-支付成功！" & vbCrLf & "交易单号:" & ZFB_config.Config.Zfbzf_TradeNo)
                Case "微信"
                    MessageBox.Show("微信-支付成功！")
            End Select
        Catch ex As Exception
            MessageBox.Show("支付失败！" & vbCrLf & ex.ToString)

        End Try
    End Sub

    Private Sub frmset_pay_wx_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txtwxzh.Text = WxPayAPI.WxPayConfig.SUB_MCHID
        ' The flag is stored as 1 or 0, and any value other than 1 leaves the box unchecked.
        chkonly_me.Checked = IIf(LOC_Int_Pay_Wx_para_Only_me = 1, True, False)
    End Sub

    Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        Save()
        MessageBox.Show("保存成功！")
    End Sub
    Private Sub Save()
        Prompt_Proc_Disp("正在保存当前设置项,请稍等。。。")
        WxPayAPI.WxPayConfig.SUB_MCHID = txtwxzh.Text
        LOC_Int_Pay_Wx_para_Only_me = IIf(chkonly_me.Checked = True, 1, 0)
        write_gsxx()
        Write_sysinfo()
        ' Called after both writes and given the account just stored, so it sees the saved value.
        Class_ocean.wxzf_read_para(Class_ocean.SOFTID, WxPayAPI.WxPayConfig.SUB_MCHID)
        Prompt_Proc_Close()
    End Sub

    Private Sub btnhelp_Click(sender As System.Object, e As System.EventArgs) Handles btnhelp.Click
        Show_Help("微信支付")
    End Sub

End Class
