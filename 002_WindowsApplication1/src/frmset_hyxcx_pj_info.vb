' Displays one record, keyed by the number passed to the constructor, and lets the user enter a
' reply with up to five images. On Shown, clear_val first resets every field, and then the first
' element of the shared KhPj_ARR, filled by KhPj_read_arr, populates the form. Saving calls
' KhPj_hf and, only if it returns a non-empty string, stores the reply images and closes with OK.
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
Imports WindowsApplication1.HY_wxxcx
Public Class frmset_hyxcx_pj_info
    ''' <summary>
    ''' Stays -1 when no record loads, so the product button then passes -1.
    ''' </summary>
    Dim bkid As Int64 = -1

    Public Sub New(ByVal pjdh As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.lbbh.Text = pjdh
    End Sub
    Private Sub frmset_hyxcx_hd_info_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        clear_val()
        ' Results land in the shared KhPj_ARR; only element 0 is read below.
        KhPj_read_arr(lbbh.Text, Now(), Now(), "", 0)
        If IsNothing(KhPj_ARR) Then

        Else
            lbhykh.Text = KhPj_ARR(0).hykh
            lbfk_rqsj.Text = KhPj_ARR(0).pj_rqsj
            rtbfk_remark.Text = KhPj_ARR(0).pj_remark
            rtxspinfo.Text = KhPj_ARR(0).sp_txm
            rtxspinfo.Text &= vbNewLine & KhPj_ARR(0).sp_mc
            rtxspinfo.Text &= vbNewLine & KhPj_ARR(0).sp_cbs
            rtxspinfo.Text &= vbNewLine & KhPj_ARR(0).sp_bc
            rtxspinfo.Text &= vbNewLine & KhPj_ARR(0).sp_zhuzuo
            bkid = KhPj_ARR(0).bkid
            UC_imglist_fk.init(lbbh.Text & "_pj", "")
            rtbhf_remark.Text = KhPj_ARR(0).hf_remark
            UC_imglist_hf.init(lbbh.Text & "_hf", "")
            lbhf_gh.Text = KhPj_ARR(0).hf_gh
            lbhf_rqsj_str.Text = KhPj_ARR(0).hf_rqsj_str
        End If
    End Sub
    ''' <summary>
    ''' The feedback images are view-only and the reply list caps at five. The reply staff number
    ''' and time default to the current user and now, and they remain if no record is found.
    ''' </summary>
    Private Sub clear_val()
        lbhykh.Text = "" : rtxspinfo.Text = ""
        lbfk_rqsj.Text = "" : rtbfk_remark.Text = ""
        UC_imglist_fk.Only_look_flag = True
        UC_imglist_fk.init(lbbh.Text & "_pj", "")
        rtbhf_remark.Text = ""
        UC_imglist_hf.Max_pic_num = 5
        UC_imglist_hf.init(lbbh.Text & "_hf", "")
        lbhf_gh.Text = OC_Curr_Gh
        lbhf_rqsj_str.Text = Now.ToString(OC_format_DateTime)
    End Sub
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        If Not mdl_wxxcx_hy_para.check_wsc_allow_use Then Exit Sub
        If rtbhf_remark.Text = "" Then
            MessageBox.Show("回复内容  不可以为空!") : Exit Sub
        End If
        Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The reply images are saved only after the text reply succeeds.
            If KhPj_hf(lbbh.Text, Now.ToString(OC_format_DateTime), rtbhf_remark.Text, OC_Curr_Gh) <> "" Then
                UC_imglist_hf.save(lbbh.Text & "_hf", lbbh.Text & "_hf")
                Prompt_Proc_Close()
                Me.Cursor = Cursors.Default
                MessageBox.Show("已保存!")
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' KhPj_hf has already told the user why the reply was not saved.
                Prompt_Proc_Close()
            End If
        Catch ex As Exception
            Prompt_Proc_Close()
            MessageBox.Show("保存失败!" & ex.Message)
        Finally
            ' Runs on every path, including exceptions, so the wait cursor never sticks.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnlookhy_Click(sender As Object, e As EventArgs) Handles btnlookhy.Click
        Dim cls_hy As New Class_hy
        Call cls_hy.OPEN_window_HY_LOOK(lbhykh.Text)
    End Sub

    Private Sub btnlooksp_Click(sender As Object, e As EventArgs) Handles btnlooksp.Click
        Dim cls_sp As New Class_SP
        Call cls_sp.OPEN_window_SP_Look(bkid)
    End Sub
End Class
