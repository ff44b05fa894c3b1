' Shows shared settings held in module-level Hy_wxxcx_* fields so they can be edited and saved:
' company contact details, a logo image, the default category and discount for new members, two
' delivery-fee tiers and two on/off flags. The constructor checks the user's permission first,
' Shown fills the controls, and the save button copies the values back, adjusts them and writes
' them through Mdl_读系统表. The remaining buttons open help, close the form, or call wsc_enable_stop
' and wsc_state_ret.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.HY_wxxcx.mdl_wxxcx_hy_para

Public Class frmset_hyxcx

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmset_hyxcx_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Controls are filled in Shown rather than in the constructor, so loading only happens
        ' once the permission check has passed and the form is displayed.
        load_gsxx()
    End Sub
    Private Sub load_gsxx()
        txtsoftid.Text = Class_ocean.SOFTID
        txtname.Text = Hy_wxxcx_name
        txtdh.Text = Hy_wxxcx_gsxx_dh
        txtsj.Text = Hy_wxxcx_gsxx_sj
        txtlxr.Text = Hy_wxxcx_gsxx_lxr
        txtdz.Text = Hy_wxxcx_gsxx_dz
        txtsj_remark.Text = Hy_wxxcx_gsxx_remark

        ' Only one logo picture is allowed. Its key is the software id plus "_logo", and save uses
        ' the same key.
        UC_imglist_logo.Max_pic_num = 1
        UC_imglist_logo.init(txtsoftid.Text & "_logo", "")

        ' The category list is filled before its Text is assigned, so the stored category can
        ' match an item.
        Mdl_填充.Fill_hylb(Cmbnewhy_Lb)

        Cmbnewhy_Lb.Text = Hy_wxxcx_newhy_lb
        txtnewhy_zk.Text = Hy_wxxcx_newhy_zk.ToString(OC_format_ZK_Xsd)
        nudpsmoney_ddje1.Value = Hy_wxxcx_psmoney_ddje1
        nudpsmoney_psje1.Value = Hy_wxxcx_psmoney_psje1
        nudpsmoney_ddje2.Value = Hy_wxxcx_psmoney_ddje2
        nudpsmoney_psje2.Value = Hy_wxxcx_psmoney_psje2
        ' The flag value 1 gives checked, and any other value gives unchecked.
        chkSound_wsc_new_msg.Checked = IIf(Loc_Int_Sound_wsc_new_msg = 1, True, False)

        chkdisp_total_salenum.Checked = IIf(Hy_wxxcx_disp_total_salenum = 1, True, False)

    End Sub
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        Dim loc_Str_Tmp As String = ""

        ' If this check returns False, nothing is written.
        If Not HY_wxxcx.mdl_wxxcx_hy_para.check_wsc_allow_use() Then
            Exit Sub
        End If

        Prompt_Proc_Disp("软件正在处理，请稍等。。。")
        Me.Cursor = Cursors.WaitCursor

        Try
            Hy_wxxcx_name = txtname.Text
            Hy_wxxcx_gsxx_dh = txtdh.Text
            Hy_wxxcx_gsxx_sj = txtsj.Text
            Hy_wxxcx_gsxx_lxr = txtlxr.Text
            Hy_wxxcx_gsxx_dz = txtdz.Text
            Hy_wxxcx_gsxx_remark = txtsj_remark.Text
            Hy_wxxcx_newhy_lb = Cmbnewhy_Lb.Text
            Hy_wxxcx_newhy_zk = OC_DbFiledVal_Ret_DecimalVal(txtnewhy_zk.Text)
            ' The discount is clamped to the range 0 to 1. For example, 1.5 is saved as 1 and -0.2
            ' is saved as 0.
            If Hy_wxxcx_newhy_zk < 0 Then
                Hy_wxxcx_newhy_zk = 0
            End If
            If Hy_wxxcx_newhy_zk > 1 Then
                Hy_wxxcx_newhy_zk = 1
            End If


            ' The two tiers are ordered so that tier 1 has the smaller order amount, and each fee
            ' stays with its amount. For example, ddje1=200 and ddje2=100 save as tier 1 = (100,
            ' psje2) and tier 2 = (200, psje1). Equal amounts keep their order.
            If nudpsmoney_ddje1.Value > nudpsmoney_ddje2.Value Then
                Hy_wxxcx_psmoney_ddje1 = nudpsmoney_ddje2.Value
                Hy_wxxcx_psmoney_psje1 = nudpsmoney_psje2.Value
                Hy_wxxcx_psmoney_ddje2 = nudpsmoney_ddje1.Value
                Hy_wxxcx_psmoney_psje2 = nudpsmoney_psje1.Value
            Else
                Hy_wxxcx_psmoney_ddje1 = nudpsmoney_ddje1.Value
                Hy_wxxcx_psmoney_psje1 = nudpsmoney_psje1.Value
                Hy_wxxcx_psmoney_ddje2 = nudpsmoney_ddje2.Value
                Hy_wxxcx_psmoney_psje2 = nudpsmoney_psje2.Value
            End If
            If chkdisp_total_salenum.Checked Then
                Hy_wxxcx_disp_total_salenum = 1
            Else
                Hy_wxxcx_disp_total_salenum = 0
            End If

            Mdl_读系统表.Write_sysinfo()

            UC_imglist_logo.save(txtsoftid.Text & "_logo", txtsoftid.Text & "_logo")

            ' The sound flag is updated after Write_sysinfo and the logo save, just before
            ' write_gsxx.
            Loc_Int_Sound_wsc_new_msg = IIf(chkSound_wsc_new_msg.Checked, 1, 0)
            Mdl_读系统表.write_gsxx()

            Prompt_Proc_Close()

            MessageBox.Show("保存完成!")
        Catch ex As Exception
            ' Fields assigned before the failure keep their new values in memory.
            Prompt_Proc_Close()
            MessageBox.Show("保存失败!" & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnHelp_wxxcx_Click(sender As Object, e As EventArgs) Handles BtnHelp_wxxcx.Click
        Mdl_公共子程序.Show_Help("微商城")
    End Sub

    Private Sub btnabout_Click(sender As Object, e As EventArgs)
        Dim F6 As New frmabout
        F6.Show()
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
    Private Sub btnstop_Click(sender As Object, e As EventArgs) Handles btnstop.Click
        ' 0 is passed to stop; the enable button passes 1.
        HY_wxxcx.mdl_msgcent.wsc_enable_stop(0)
    End Sub

    Private Sub btnenable_Click(sender As Object, e As EventArgs) Handles btnenable.Click
        HY_wxxcx.mdl_msgcent.wsc_enable_stop(1)
    End Sub

    Private Sub btnstate_Click(sender As Object, e As EventArgs) Handles btnstate.Click
        HY_wxxcx.mdl_msgcent.wsc_state_ret()
    End Sub
End Class
