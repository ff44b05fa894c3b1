' Handles the option and button events of the member settings form. It shows or hides a panel from
' one check box, keeps two pairs of check boxes from both being ticked, and opens the
' points-conversion and discount dialogs. It also opens the level-change list and member-search
' forms, which stay open alongside this one.
Partial Public Class frmset_hy
    Inherits System.Windows.Forms.Form

    Private Sub chkjffb_hd_flag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkjffb_hd_flag.CheckedChanged
        ' Runs on every toggle, so the panel is visible exactly when the box is ticked.
        panjffb.Visible = chkjffb_hd_flag.Checked
    End Sub

    Private Sub btnjf_hs_hylb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjf_hs_hylb.Click
        Dim F As New frmset_hy_jfhs_hylb
        ' ShowDialog blocks until the dialog closes, so the Dispose below runs only after the user
        ' has finished with it.
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub btnjf_hs_splb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjf_hs_splb.Click
        Dim F As New frmset_hy_jfhs_splb
        F.ShowDialog()
    End Sub


    Private Sub Btnhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnhelp.Click
        MyProg.Mdl_公共子程序.Show_Help("会员管理")
    End Sub


    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub

    Private Sub chkhy_jjfs_hylbzk_x_lszk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkhy_jjfs_hylbzk_x_lszk.CheckedChanged
        ' Only a tick clears the partner box; unticking leaves it alone, so both may be off but
        ' never both on. The partner's handler then sees an unticked box and does nothing, so the
        ' two handlers cannot loop.
        If chkhy_jjfs_hylbzk_x_lszk.Checked Then chkhy_jjfs_hylbzk_dec_lszk.Checked = Not chkhy_jjfs_hylbzk_x_lszk.Checked
    End Sub

    Private Sub chkhy_jjfs_hylbzk_dec_lszk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkhy_jjfs_hylbzk_dec_lszk.CheckedChanged
        ' Mirror of the handler above, keeping the same one-way exclusion from the other side.
        If chkhy_jjfs_hylbzk_dec_lszk.Checked Then chkhy_jjfs_hylbzk_x_lszk.Checked = Not chkhy_jjfs_hylbzk_dec_lszk.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim F As New frmset_hy_jjfs_splbhylbzk
        F.ShowDialog()
    End Sub

    Private Sub btnhy_nj_up_rec_list_look_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhy_nj_up_rec_list_look.Click
        Dim F As New frmhyxx_chg_nj_looklist
        If F Is Nothing OrElse F.IsDisposed Then
        Else
            ' Show opens the list without blocking, so this settings form stays usable while it is
            ' open.
            F.Show()
        End If
    End Sub

    Private Sub lkbopen_hyxx_find_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbopen_hyxx_find.LinkClicked
        Dim F As New frmhyxx_find
        If F Is Nothing OrElse F.IsDisposed Then
        Else
            F.Show()
        End If
    End Sub

    Private Sub chkUp_hylb_use_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUp_hylb_use.CheckedChanged
        ' The two upgrade rules follow the same pattern: ticking either one clears the other.
        If chkUp_hylb_use.Checked Then chkUp_hylb_ljjf_use.Checked = False
    End Sub

    Private Sub chkUp_hylb_ljjf_use_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUp_hylb_ljjf_use.CheckedChanged
        If chkUp_hylb_ljjf_use.Checked Then chkUp_hylb_use.Checked = False
    End Sub
End Class
