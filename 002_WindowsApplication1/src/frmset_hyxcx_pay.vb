Option Compare Text
Imports WindowsApplication1.HY_wxxcx

''' <summary>
''' 微信支付参数 of the member mini-program shop: the merchant number and key, saved with the
''' other settings by Write_sysinfo and read back by Read_sysinfo.
''' </summary>
Public Class frmset_hyxcx_pay

    Private Sub frmset_hyxcx_pay_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txtmch_id.Text = mdl_wxxcx_hy_para.Hy_wxxcx_pay_mch_id
        txtkey.Text = mdl_wxxcx_hy_para.Hy_wxxcx_pay_key
    End Sub

    Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        mdl_wxxcx_hy_para.Hy_wxxcx_pay_mch_id = txtmch_id.Text.Trim
        mdl_wxxcx_hy_para.Hy_wxxcx_pay_key = txtkey.Text.Trim
        Mdl_读系统表.Write_sysinfo()
        MessageBox.Show("保存成功！")
    End Sub

End Class
