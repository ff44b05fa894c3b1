' Entry window for one checkout mode. Its two buttons open frmqt_zzsy_sp_input either directly
' with an empty string or, after frmqt_zzsy_hy_input accepts a card number, with that number.
' Leaving the mode needs confirmation through frmenter, which then clears Zzsy_use_flag.
Option Compare Text
Imports WindowsApplication1.ZZSY

Public Class frmqt_zzsy_emp
    Private Sub lbexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbexit.Click
        Dim frm As frmenter
        frm = New frmenter("零售_退出零售窗口")
        ' Only an OK result closes the window, and the flag is cleared after Close is requested.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Close()
            Zzsy_use_flag = False

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnohyjs.Click
        Dim frm As frmqt_zzsy_sp_input
        Try
            btnnohyjs.Enabled = False
            frm = New frmqt_zzsy_sp_input("")
            frm.Show()
        Catch ex As Exception

        Finally
            btnnohyjs.Enabled = True
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhyjs.Click
        Dim frm As frmqt_zzsy_hy_input = Nothing
        Dim frm_sp_input As frmqt_zzsy_sp_input
        Try
            ' The button stays disabled while the modal card-number dialog is up, so a second
            ' click cannot open another.
            btnhyjs.Enabled = False
            frm = New frmqt_zzsy_hy_input()
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                frm_sp_input = New frmqt_zzsy_sp_input(frm.txtsl.Text)
                frm_sp_input.Show()
            End If
        Catch ex As Exception

        Finally
            btnhyjs.Enabled = True
            ' The dialog is disposed only here, after txtsl.Text has already been read for the new
            ' input window.
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    Private Sub frmqt_zzsy_emp_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Try
            ' This centres the control horizontally: with a form width of 800 and a panel width of
            ' 200, Left becomes 400 - 100 = 300.
            panbtn.Left = Me.Width / 2 - panbtn.Width / 2
            Label1.Left = Me.Width / 2 - Label1.Width / 2
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmqt_zzsy_emp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            If System.IO.File.Exists(LOC_str_zzsy_pic) Then
                pic.Load(LOC_str_zzsy_pic)
            End If
        Catch ex As Exception
            MessageBox.Show("图片加载失败!" & vbNewLine & ex.Message)
        End Try
    End Sub
End Class
