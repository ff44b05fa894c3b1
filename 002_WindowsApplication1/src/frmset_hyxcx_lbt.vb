''' <summary>
''' Loads the back image list, capped at five pictures and keyed by the software id plus "_back", on
''' first show, and saves it only when the shop permission check passes.
''' </summary>
Public Class frmset_hyxcx_lbt
    Private Sub frmset_hyxcx_lbt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        load_info()
    End Sub

    Private Sub load_info()
        UC_imglist_back.Max_pic_num = 5
        UC_imglist_back.init(Class_ocean.SOFTID & "_back", "")
    End Sub

    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        Dim Err_str As String = ""
        If HY_wxxcx.mdl_wxxcx_hy_para.check_wsc_allow_use = False Then
            Exit Sub
        End If
        UC_imglist_back.save(Class_ocean.SOFTID & "_back", Class_ocean.SOFTID & "_back")
    End Sub
End Class
