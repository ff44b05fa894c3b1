' Edits two shared settings in HY_wxxcx.mdl_wxxcx_hy_para: a display-text choice and a 1/0 flag.
' Load copies them into the radio buttons and checkbox, while save writes them back, persists both
' and closes.
Option Compare Text
Public Class frmset_hyxcx_sd_set

    Private Sub frmset_hyxcx_sd_set_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' If the stored text matches none of the three strings, the code checks no option.
        If HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext = "书单名称" Then optsdmc.Checked = True
        If HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext = "学校" Then optxx.Checked = True
        If HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext = "不显示" Then optnodisp.Checked = True
        ' Only exactly 1 ticks the box, and any other value leaves it clear.
        chksd_enter_wsc.Checked = IIf(HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_enter_wsc = 1, True, False)

    End Sub

    Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        ' With no option checked, the display text keeps its prior value.
        If optsdmc.Checked Then HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext = "书单名称"
        If optxx.Checked Then HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext = "学校"
        If optnodisp.Checked Then HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext = "不显示"
        HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_enter_wsc = IIf(chksd_enter_wsc.Checked, 1, 0)

        ' Persists both keys only after the in-memory values are updated.
        write_sysinfo_simp_para("Hy_wxxcx_sd_disptext", HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_disptext)
        write_sysinfo_simp_para("Hy_wxxcx_sd_enter_wsc", HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_sd_enter_wsc)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing, so both settings stay unchanged.
    ''' </summary>
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
