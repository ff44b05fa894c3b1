' Shows one feedback record, identified by the number passed to the constructor, and lets the user
' write a reply with pictures and save it. On Shown, clear_val resets the fields first, then the
' fields are filled from entry 0 of FeedBack_ARR once FeedBack_read_arr has run. The save button
' writes the reply text first and then the reply pictures.
Option Compare Text
Public Class frmset_hyxcx_fk_info

    Sub New(bh As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        lbbh.Text = bh
    End Sub

    Private Sub frmset_hyxcx_hd_info_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        clear_val()

        ' Results come back through the shared FeedBack_ARR, not a return value. If the array is
        ' Nothing, the defaults from clear_val stay on screen.
        HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_read_arr(lbbh.Text, Now, Now, "", 0)

        If IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_ARR) = False Then
            lbhykh.Text = HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_ARR(0).hykh
            lbfk_rqsj.Text = HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_ARR(0).fk_rqsj
            rtbfk_remark.Text = HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_ARR(0).fk_remark
            ' Image-list keys are the number plus a suffix, e.g. "A12" gives "A12_fk" and
            ' "A12_hf".
            UC_imglist_fk.init(lbbh.Text & "_fk", "")
            rtbhf_remark.Text = HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_ARR(0).hf_remark
            UC_imglist_hf.init(lbbh.Text & "_hf", "")
            lbhf_gh.Text = HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_ARR(0).hf_gh
            lbhf_rqsj_str.Text = HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_ARR(0).hf_rqsj_str

        End If

    End Sub
    Private Sub clear_val()
        lbhykh.Text = ""
        lbfk_rqsj.Text = ""
        rtbfk_remark.Text = ""
        ' The feedback pictures are view-only and the reply pictures are capped at 5; both are set
        ' before init runs.
        UC_imglist_fk.Only_look_flag = True
        UC_imglist_fk.init(lbbh.Text & "_fk", "")

        rtbhf_remark.Text = ""
        UC_imglist_hf.Max_pic_num = 5
        UC_imglist_hf.init(lbbh.Text & "_hf", "")
        ' These replier and time defaults are overwritten when a record is loaded.
        lbhf_gh.Text = OC_Curr_Gh
        lbhf_rqsj_str.Text = Now.ToString(OC_format_DateTime)


    End Sub
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        If HY_wxxcx.mdl_wxxcx_hy_para.check_wsc_allow_use = False Then
            Exit Sub
        End If


        If rtbhf_remark.Text = "" Then
            MessageBox.Show("回复内容  不可以为空!")
            Exit Sub
        End If

        '进入处理阶段
        Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        Cursor = Cursors.WaitCursor
        Try

            ' A non-empty result counts as success. Only then are the pictures saved and the
            ' dialog closed with OK; otherwise the form stays open with no message.
            If HY_wxxcx.mdl_wxxcx_hy_para.FeedBack_hf(lbbh.Text, Now.ToString(OC_format_DateTime), rtbhf_remark.Text, OC_Curr_Gh) <> "" Then

                UC_imglist_hf.save(lbbh.Text & "_hf", lbbh.Text & "_hf")

                Prompt_Proc_Close()
                Cursor = Cursors.Default
                MessageBox.Show("已保存!")

                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            Else
                Prompt_Proc_Close()
            End If

        Catch ex As Exception
            Prompt_Proc_Close()
            MessageBox.Show("保存失败!" & ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Close()
    End Sub

    Private Sub btnlookhy_Click(sender As Object, e As EventArgs) Handles btnlookhy.Click
        Dim cls_hy As New Class_hy
        ' Opens the member view for the card number shown in lbhykh.
        cls_hy.OPEN_window_HY_LOOK(lbhykh.Text)
    End Sub
End Class
