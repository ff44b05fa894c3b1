' Lets the user choose how many decimal places ("0", "0.0" or "0.00") a stored system parameter
' uses, loading it from and saving it back to the system parameter store under the key
' LOA_Str_hy_xfsz_bfb_js_xsd.
Option Compare Text

Imports WindowsApplication1.MyYgxx

Public Class frmhyxx_hy_xfsz_bfb_js_xsd
 
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' If the "系统设置" check returns False, the form closes before it is ever shown.
        If OC_Check_Ygqx("系统设置", True, "") = False Then
            Me.Close()
            Exit Sub
        End If

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

  
    Private Sub frmhyxx_hy_xfsz_bfb_js_xsd_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LOA_Str_hy_xfsz_bfb_js_xsd = Read_sysinfo_simp_para("LOA_Str_hy_xfsz_bfb_js_xsd")
        write_sysinfo_simp_para("LOA_Str_hy_xfsz_bfb_js_xsd", LOA_Str_hy_xfsz_bfb_js_xsd)

        cmbhy_xfsz_bfb_js_xsd.Items.Clear()
        cmbhy_xfsz_bfb_js_xsd.Items.Add("0")
        cmbhy_xfsz_bfb_js_xsd.Items.Add("0.0")
        cmbhy_xfsz_bfb_js_xsd.Items.Add("0.00")
        ' Defaults to "0", so a stored value matching none of the three formats, such as "0.000",
        ' displays as "0".
        cmbhy_xfsz_bfb_js_xsd.Text = "0"
        If LOA_Str_hy_xfsz_bfb_js_xsd = "0" Then cmbhy_xfsz_bfb_js_xsd.Text = "0"
        If LOA_Str_hy_xfsz_bfb_js_xsd = "0.0" Then cmbhy_xfsz_bfb_js_xsd.Text = "0.0"
        If LOA_Str_hy_xfsz_bfb_js_xsd = "0.00" Then cmbhy_xfsz_bfb_js_xsd.Text = "0.00"

        ' Syncs the shared variable to the displayed choice, so an unrecognised stored value
        ' becomes "0" in memory.
        LOA_Str_hy_xfsz_bfb_js_xsd = cmbhy_xfsz_bfb_js_xsd.Text
    End Sub

  
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnsave_Click(sender As System.Object, e As System.EventArgs) Handles btnsave.Click
        ' The combo text is stored as-is, then persisted under the same key that Load reads.
        LOA_Str_hy_xfsz_bfb_js_xsd = Me.cmbhy_xfsz_bfb_js_xsd.Text
        write_sysinfo_simp_para("LOA_Str_hy_xfsz_bfb_js_xsd", LOA_Str_hy_xfsz_bfb_js_xsd)
        MessageBox.Show("参数已保存更新！")
        Me.Close()
    End Sub
End Class
