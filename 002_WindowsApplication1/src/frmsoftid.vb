' Lets the user enter a software ID, verifies it through Class_ocean.softid_usercheck and shows
' the software name plus availability and validity period for three features. The constructor
' gates the form on a permission check. Load fills the ID from Class_ocean.SOFTID and checks it
' silently. Save rechecks, stores the ID (or an empty one on failure) as a system parameter and in
' every imglist row, then closes with OK.
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.Mdl_全局变量

Public Class frmsoftid
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        txtsoftid.Text = ""
        ' Without the "系统设置" permission the form is closed here and the rest of setup is skipped.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resets every result field, so a failed check never leaves values from an earlier successful
    ''' one; features default to "不可用".
    ''' </summary>
    Private Sub clear_val()
        '清空显示的信息
        lberrmsg.Text = ""
        txtsoft_name.Text = ""

        txtwsc_use.Text = "不可用"
        txtwsc_yxq.Text = ""

        txtsjxcx_use.Text = "不可用"
        txtsjxcx_yxq.Text = ""

        txtsplib_use.Text = "不可用"
        txtsplib_yxq.Text = ""
    End Sub
    Private Sub frmsoftid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtsoftid.Text = Class_ocean.SOFTID
        check(False)
    End Sub
    ''' <summary>
    ''' On success, each nonzero retval_*_use_flag marks its feature "可用" and shows "start - end" in
    ''' OC_format_DateTime. On failure the error goes to lberrmsg, and a message box appears only
    ''' when disp_prompt_flag is True: Load passes False, the buttons pass True.
    ''' </summary>
    Private Function check(ByVal disp_prompt_flag As Boolean) As Boolean
        clear_val()
        Dim errmsg As String = ""
        If Class_ocean.softid_usercheck(txtsoftid.Text, "softid", Class_ocean.const_SOFT_NAME, errmsg) Then
            txtsoft_name.Text = Class_ocean.retval_soft_name    '软件名称

            If Class_ocean.retval_wsc_use_flag <> 0 Then
                txtwsc_use.Text = "可用"
                txtwsc_yxq.Text = Class_ocean.retval_wsc_time_start.ToString(OC_format_DateTime) + " - " + Class_ocean.retval_wsc_time_end.ToString(OC_format_DateTime)
            End If

            If Class_ocean.retval_sjxcx_use_flag <> 0 Then
                txtsjxcx_use.Text = "可用"
                txtsjxcx_yxq.Text = Class_ocean.retval_sjxcx_time_start.ToString(OC_format_DateTime) + " - " + Class_ocean.retval_sjxcx_time_end.ToString(OC_format_DateTime)
            End If

            If Class_ocean.retval_splib_use_flag <> 0 Then
                txtsplib_use.Text = "可用"
                txtsplib_yxq.Text = Class_ocean.retval_splib_time_start.ToString(OC_format_DateTime) + " - " + Class_ocean.retval_splib_time_end.ToString(OC_format_DateTime)
            End If
            Return True
        Else

            lberrmsg.Text = errmsg
            If disp_prompt_flag Then MessageBox.Show("检查失败:" & vbCrLf & errmsg)
            Return False
        End If
    End Function

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A failed check saves an empty ID, not the typed text. Quotes are doubled for the SQL
    ''' literal, so ab'c is written as 'ab''c'. DialogResult is OK either way.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If check(True) Then
            Class_ocean.SOFTID = txtsoftid.Text
        Else
            Class_ocean.SOFTID = ""
        End If
        write_sysinfo_simp_para("softid", Class_ocean.SOFTID)
        CNmain.RunSql("update imglist set softid='" & Replace(Class_ocean.SOFTID, "'", "''") & "'")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btncheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncheck.Click
        check(True)
    End Sub

    Private Sub lkbhelp_wsc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbhelp_wsc.LinkClicked
        Mdl_公共子程序.Show_Help("微商城")
    End Sub

    Private Sub lkbhelp_sjxcx_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbhelp_sjxcx.LinkClicked
        Mdl_公共子程序.Show_Help("商家小程序")
    End Sub

    Private Sub lkbhelp_splib_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkbhelp_splib.LinkClicked
        ' Opens frmset_lib modally and disposes it after it closes.
        Dim obj = New frmset_lib
        If obj Is Nothing OrElse obj.IsDisposed Then Exit Sub

        obj.ShowDialog()
        obj.Dispose()
    End Sub
End Class
