' Sets up automatic item-code generation. On load, the controls are filled from shared global
' values: the enable flag, the prefix, the serial length and the current serial. save() copies the
' controls back into those globals and writes each one as a named system parameter. The preview
' button saves first and needs the enable box to be ticked. It then shows a code from Class_SP and
' reloads the current serial from the global.
Option Compare Text
Public Class frmset_sp_auto_creat_spbh
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' If the permission check for system settings fails, the form closes right after it is
        ' built.
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") = False Then Me.Close()
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
 
    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles btnlook.Click
        Dim LOC_SP As Class_SP
        Dim rtn As Object
        ' Saving first puts the form's values into the shared globals before a code is generated.
        rtn = save()
        If rtn = False Then MessageBox.Show("请先保存") : Exit Sub
        If chkSP_Auto_Creat_spbh_use.Checked = False Then MessageBox.Show("请先勾选点击【启用】") : Exit Sub
        LOC_SP = New Class_SP
        lbnew_spbh.Text = LOC_SP.sp_auto_creat_spbh(False)
        nudSP_Auto_Creat_spbh_curr_LSH.Value = LOA_Int_SP_Auto_Creat_spbh_curr_LSH
    End Sub

    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        Dim rtn As Object
        rtn = save()
        If rtn = True Then
            MessageBox.Show("已保存!")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Function save()
        ' The checkbox is stored as 1 or 0. On load, only 1 ticks the box.
        LOA_Int_SP_Auto_Creat_spbh_use = IIf(chkSP_Auto_Creat_spbh_use.Checked = True, 1, 0)
        LOA_Str_SP_Auto_Creat_spbh_start = txtSP_Auto_Creat_spbh_start.Text
        LOA_Int_SP_Auto_Creat_spbh_curr_LSH = nudSP_Auto_Creat_spbh_curr_LSH.Value
        LOA_Int_SP_Auto_Creat_spbh_LSH_length = nudSP_Auto_Creat_spbh_LSH_length.Value
        write_sysinfo_simp_para("商品编号自动创建使用", LOA_Int_SP_Auto_Creat_spbh_use.ToString)
        write_sysinfo_simp_para("商品编号自动创建前置编码", LOA_Str_SP_Auto_Creat_spbh_start.ToString)
        write_sysinfo_simp_para("商品编号自动创建流水号长度", LOA_Int_SP_Auto_Creat_spbh_LSH_length.ToString)
        write_sysinfo_simp_para("商品编号自动创建当前流水号", LOA_Int_SP_Auto_Creat_spbh_curr_LSH.ToString)
        Return True
    End Function

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub frmset_sp_auto_creat_spbh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is the reverse of the 1/0 mapping in save(). Any value other than 1 leaves the box
        ' unticked.
        chkSP_Auto_Creat_spbh_use.Checked = IIf(LOA_Int_SP_Auto_Creat_spbh_use = 1, True, False)
        txtSP_Auto_Creat_spbh_start.Text = LOA_Str_SP_Auto_Creat_spbh_start
        nudSP_Auto_Creat_spbh_LSH_length.Value = LOA_Int_SP_Auto_Creat_spbh_LSH_length
        nudSP_Auto_Creat_spbh_curr_LSH.Value = LOA_Int_SP_Auto_Creat_spbh_curr_LSH

    End Sub
End Class
