' Edits a set of stored settings through this form. On load, saved values are read into shared
' HY_fwh.mdl_fwh fields and copied into the controls. On save, the controls are copied back, a
' non-empty ID is checked, and the settings are written.
Option Compare Text

Public Class frmfwh_set
    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") Then
            ' When the "系统设置" permission check returns False, the form closes and no further setup
            ' runs.
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim err As String = ""

        ' These fields are assigned before the ID check, so they keep the edited values even when
        ' the save is aborted.
        HY_fwh.mdl_fwh.fwh_newaddhy_default_lbmc = Cmbfwh_newaddhy_default_lbmc.Text
        HY_fwh.mdl_fwh.fwh_model_message_id_hycz = txtfwh_model_message_id_hycz.Text
        HY_fwh.mdl_fwh.fwh_model_message_id_hyxf = txtfwh_model_message_id_hyxf.Text
        HY_fwh.mdl_fwh.fwh_model_message_id_hytk = txtfwh_model_message_id_hytk.Text
        HY_fwh.mdl_fwh.fwh_model_message_id_hyjfchg = txtfwh_model_message_id_hyjfchg.Text


        If txtfwh_id.Text <> "" Then
            ' The check fills err with its failure reason, which is shown before leaving without
            ' writing.
            If Class_ocean.fwh_id_usercheck(txtfwh_id.Text, err) = False Then
                MessageBox.Show("检查失败:" & vbNewLine & err)
                Exit Sub
            End If
        Else
            ' An empty ID clears the stored one.
            HY_fwh.mdl_fwh.fwh_id = ""
        End If

        Mdl_读系统表.Write_sysinfo()

        If txtfwh_id.Text = "" Then
            MessageBox.Show("保存完成!")
        Else
            ' The validity period is shown only when an ID was entered.
            MessageBox.Show("保存完成!" & vbNewLine & "有效期:" & HY_fwh.mdl_fwh.fwh_time_start & " 到 " & HY_fwh.mdl_fwh.fwh_time_end)
        End If

    End Sub


    Private Sub frmfwh_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Saved values are read first so the fields below hold them, and the list is filled before
        ' its Text is set.
        Call Mdl_读系统表.Read_sysinfo()
        Call Mdl_填充.Fill_hylb(Cmbfwh_newaddhy_default_lbmc)

        txtfwh_id.Text = HY_fwh.mdl_fwh.fwh_id
        Cmbfwh_newaddhy_default_lbmc.Text = HY_fwh.mdl_fwh.fwh_newaddhy_default_lbmc
        txtfwh_model_message_id_hycz.Text = HY_fwh.mdl_fwh.fwh_model_message_id_hycz
        txtfwh_model_message_id_hyxf.Text = HY_fwh.mdl_fwh.fwh_model_message_id_hyxf
        txtfwh_model_message_id_hytk.Text = HY_fwh.mdl_fwh.fwh_model_message_id_hytk
        txtfwh_model_message_id_hyjfchg.Text = HY_fwh.mdl_fwh.fwh_model_message_id_hyjfchg

    End Sub


    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Call MyProg.Mdl_公共子程序.Show_Help("fwh")
    End Sub
End Class
