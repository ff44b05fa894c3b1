' Hosts the mall management pages: a button strip (panitem) on one side and a content panel
' (panset) on the other. Construction checks two permissions, and Load reads system tables and
' runs a software user check. Every strip button goes through one click handler, which highlights
' that button and then either opens a separate window or embeds a newly created form in panset,
' disposing whatever panset held before. CurFrm remembers the embedded form so panel resizes can
' keep it fitted. With text comparison on, comparisons of button names ignore case.
Option Compare Text
Imports WindowsApplication1.HY_wxxcx.mdl_msgcent
Imports WindowsApplication1.HY_wxxcx.mdl_wxxcx_hy_para
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Public Class frmwxsc_set
    Dim CurFrm As Form

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If Not OC_Check_Ygqx("系统设置", False, "") Then
            If Not OC_Check_Ygqx("微商城管理", True, "") Then
                Me.Close()
                Exit Sub
            End If
        End If
    End Sub
    Private Sub frmset_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Mdl_读系统表.read_gsxx()
        Call Mdl_读系统表.Read_sysinfo()
        Dim err As String = ""
        ' The error text in err is filled by the call but never read here.
        Call Class_ocean.softid_usercheck(Class_ocean.SOFTID, "softid", Class_ocean.const_SOFT_NAME, err)
    End Sub
    ''' <summary>
    ''' Lets other code open a page as if the user clicked that button, so it follows the same
    ''' highlight-and-dispatch path.
    ''' </summary>
    Public Sub Set_CurFrm(ByVal btnName As Button)
        Call btnygxx_Click(btnName, Nothing)
    End Sub
    Public Sub btnygxx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnsearchwords_hot.Click, _
        btnonline_sale_sp.Click, btnkhfk.Click, btnpay.Click, btnexit.Click, btnzt_address.Click, btndd.Click, _
        btnkhpj.Click, btnspfollow.Click, btntalk.Click, btnmsgcent.Click, btnpt.Click, btnenterhd_first.Click, btnenterhd_day.Click, btnhy_login_sale_qk.Click, btnsdgl.Click, btnSet.Click, btnkhvisit.Click, btndjj_ljhd.Click, btnsp_group.Click

        ' The sender must be a Button, and its name both picks the highlighted button and the page
        ' to show.
        Dim btnName As String = CType(sender, Button).Name
        Call Set_Btn_BackColor(btnName)
        Select Case btnName
            Case btnsdgl.Name
                ' Branches that open separate windows leave CurFrm and panset as they are, so the
                ' last embedded page stays visible.
                Call window_sd_list_open()
            Case btnSet.Name
                Dim f As New frmset_hyxcx_zh
                CurFrm = f
                Call Add_Frm_To_Set(CurFrm)
            Case btnonline_sale_sp.Name
                CurFrm = New frmset_hyxcx_onlinesp
                Call Add_Frm_To_Set(CurFrm)
            Case btnkhfk.Name
                CurFrm = New frmset_hyxcx_fk_list
                Call Add_Frm_To_Set(CurFrm)
            Case btnsearchwords_hot.Name
                CurFrm = New frmset_hyxcx_searchkeywords_hot
                Call Add_Frm_To_Set(CurFrm)
            Case btnkhpj.Name
                CurFrm = New frmset_hyxcx_pj_list
                Call Add_Frm_To_Set(CurFrm)
            Case btnspfollow.Name
                CurFrm = New frmset_hyxcx_spfollow_list
                Call Add_Frm_To_Set(CurFrm)
            Case btnkhvisit.Name
                CurFrm = New frmset_hyxcx_visit_list
                Call Add_Frm_To_Set(CurFrm)
            Case btnpay.Name
                CurFrm = New frmset_hyxcx_pay
                Call Add_Frm_To_Set(CurFrm)
            Case btndjj_ljhd.Name
                CurFrm = New frmdjj_ljhd_find
                Call Add_Frm_To_Set(CurFrm)
            Case btnsp_group.Name
                CurFrm = New frmset_hyxcx_sp_group_list
                Call Add_Frm_To_Set(CurFrm)
            Case btnzt_address.Name
                CurFrm = New frmset_hyxcx_zt_address_list
                Call Add_Frm_To_Set(CurFrm)
            Case btndd.Name
                Call window_order_list_open("")
            Case btnmsgcent.Name
                Call window_msgcent_list_open()
            Case btntalk.Name
                Call window_talk_open("")
            Case btnexit.Name
                Me.Close()
            Case btnpt.Name
                CurFrm = New frmset_hyxcx_ptsp
                Call Add_Frm_To_Set(CurFrm)
            Case btnenterhd_first.Name
                ' One form class serves two buttons, told apart by the mode string passed to its
                ' constructor.
                CurFrm = New frmDjj_enterhd_find("首次")
                Call Add_Frm_To_Set(CurFrm)
            Case btnenterhd_day.Name
                CurFrm = New frmDjj_enterhd_find("每天")
                Call Add_Frm_To_Set(CurFrm)
            Case btnhy_login_sale_qk.Name
                CurFrm = New frmset_hyxcx_hylogin_qk
                Call Add_Frm_To_Set(CurFrm)
        End Select

    End Sub

    Private Sub Add_Frm_To_Set(ByRef f As Form)
        f.WindowState = FormWindowState.Maximized
        f.Dock = DockStyle.Fill
        ' Children are copied to an array before clearing because Clear only detaches them. Each
        ' one is then disposed explicitly so the old page is released. With an empty panel the
        ' array has length zero and the loop does nothing.
        Dim oldCtrls(panset.Controls.Count - 1) As Control
        panset.Controls.CopyTo(oldCtrls, 0)
        panset.Controls.Clear()
        For Each oldCtrl As Control In oldCtrls
            oldCtrl.Dispose()
        Next
        ' A form must stop being top-level before it can be added as a child control of the panel.
        f.TopLevel = False
        panset.Controls.Add(f)
        f.Show()
    End Sub

    Private Sub Set_Btn_BackColor(ByVal Name As String)
        Call Cls_All_Btn_BackColor()
        ' All buttons are reset to transparent first, so only the named button keeps the highlight
        ' colours. That button must be a direct child of panitem under this name.
        CType(panitem.Controls.Item(Name), Button).BackColor = Color.LightSteelBlue
        CType(panitem.Controls.Item(Name), Button).FlatAppearance.MouseDownBackColor = Color.LightSteelBlue
        CType(panitem.Controls.Item(Name), Button).FlatAppearance.MouseOverBackColor = Color.LightSteelBlue
    End Sub
    Private Sub Cls_All_Btn_BackColor()
        For Each ctr In panitem.Controls
            If TypeOf ctr Is Button Then
                CType(ctr, Button).BackColor = Color.Transparent
                CType(ctr, Button).FlatAppearance.MouseDownBackColor = Color.Transparent
                CType(ctr, Button).FlatAppearance.MouseOverBackColor = Color.Transparent
            End If
        Next
    End Sub
    Private Sub panset_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panset.Resize
        If CurFrm Is Nothing Then Exit Sub
        ' Size is only applied in the Normal state, so the embedded form is taken out of Maximized
        ' before it is set to the panel's size.
        CurFrm.WindowState = FormWindowState.Normal
        CurFrm.Size = panset.Size
    End Sub

    Private Sub btnsend_gs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsend_gs.Click
        Call Set_info("物流公司")
    End Sub

    Private Sub btnhelp_Click(sender As Object, e As EventArgs) Handles btnhelp.Click
        Call Show_Help("微商城")
    End Sub
End Class
