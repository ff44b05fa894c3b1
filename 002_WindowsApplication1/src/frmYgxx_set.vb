' Shows one integer setting as a checkbox and saves it by name as 1 or 0 when BtnFind is clicked.
' Read_sysinfo runs on load before the checkbox is set.
Option Compare Text
Public Class frmYgxx_set

    Private Sub frmYgxx_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Read_sysinfo()

        ' Only the value 1 checks the box; any other value leaves it unchecked.
        chkLOA_int_enter_system_check_storename.Checked = IIf(LOA_int_enter_system_check_storename = 1, True, False)
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        ' An unchecked box saves 0, so a loaded value such as 2 becomes 0.
        LOA_int_enter_system_check_storename = IIf(chkLOA_int_enter_system_check_storename.Checked = True, 1, 0)
        write_sysinfo_simp_para("LOA_int_enter_system_check_storename", LOA_int_enter_system_check_storename.ToString)
        MessageBox.Show("保存成功!")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
