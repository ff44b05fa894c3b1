' Settings window whose tabs each host a child form, shown borderless and docked to fill the tab.
' On load the picture tab gets its form right away. On each tab switch the header label takes the
' tab's caption, and an empty tab gets a form chosen by the tab's name. Each form is built only
' once, on the tab's first visit.
Option Compare Text

Public Class frmset_hyxcx_zh



    Private Sub frmreport_all_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabPage_pic.Select()
        Dim f As New frmset_hyxcx_wsc_index
        If f Is Nothing OrElse f.IsDisposed Then
        Else
            ' Filling the picture tab here means the later empty-tab check skips it, so it is not
            ' built twice.
            Add_Frm_To_Set(TabPage_pic, f)
        End If
    End Sub

    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        f.Dock = DockStyle.Fill
        ' TopLevel must be False before the form is added to Controls, because a top-level form
        ' cannot be a child control.
        f.TopLevel = False
        Tb.Controls.Add(f)
        f.Show()
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        LBmain.Text = TabControl1.SelectedTab.Text
        ' An empty Controls list marks a tab not yet visited. For example, the first visit to
        ' TabPage_lbt adds its form, so its count becomes 1 and later visits reuse that form.
        If TabControl1.SelectedTab.Controls.Count = 0 Then
            ' Option Compare Text makes these name matches case-insensitive. A tab whose name
            ' matches no case stays empty.
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_pic.Name
                    Dim f As New frmset_hyxcx_wsc_index()
                    If f Is Nothing OrElse f.IsDisposed Then
                        Return
                    End If

                    Me.Add_Frm_To_Set(TabControl1.SelectedTab, f)

                Case TabPage_para.Name

                    Dim f As New frmset_hyxcx()
                    If f Is Nothing OrElse f.IsDisposed Then
                        Return
                    End If

                    Me.Add_Frm_To_Set(TabControl1.SelectedTab, f)

                Case TabPage_lbt.Name

                    ' Five tabs share this list form, and the string argument tells it which one
                    ' it serves.
                    Dim f As New frmset_hyxcx_hd_ggxx_list("lbt")
                    If f Is Nothing OrElse f.IsDisposed Then
                        Return
                    End If

                    Me.Add_Frm_To_Set(TabControl1.SelectedTab, f)

                Case TabPage_gnq.Name
                    Dim f As New frmset_hyxcx_hd_ggxx_list("gnq")
                    If f Is Nothing OrElse f.IsDisposed Then
                        Return
                    End If

                    Me.Add_Frm_To_Set(TabControl1.SelectedTab, f)


                Case TabPage_twhd.Name
                    Dim f As New frmset_hyxcx_hd_ggxx_list("twhd")
                    If f Is Nothing OrElse f.IsDisposed Then
                        Return
                    End If

                    Me.Add_Frm_To_Set(TabControl1.SelectedTab, f)

                Case TabPage_wzhd.Name
                    Dim f As New frmset_hyxcx_hd_ggxx_list("wzhd")
                    If f Is Nothing OrElse f.IsDisposed Then
                        Return
                    End If

                    Me.Add_Frm_To_Set(TabControl1.SelectedTab, f)

                Case TabPage_splist.Name
                    Dim f As New frmset_hyxcx_hd_ggxx_list("splist")
                    If f Is Nothing OrElse f.IsDisposed Then
                        Return
                    End If

                    Me.Add_Frm_To_Set(TabControl1.SelectedTab, f)

            End Select
        End If
    End Sub

End Class
