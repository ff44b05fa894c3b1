' Hosts a set of query and report forms inside the pages of TabControl1, turning each one into a
' borderless child control that fills its page. The supplier query form is embedded into
' TabPage_gys when the window loads. Every other page gets its form only the first time it is
' selected while still empty, so a page keeps its form, and that form's state, when the user
' switches back to it. Each hosted form has its panmain panel hidden before it is shown.
' Add_Frm_To_Set does the embedding for both the load path and the tab-change path. Option Compare
' Text makes string comparisons in this file case-insensitive, including the Select Case on page
' names.
Option Compare Text

Public Class frmreport_zhgys

    Private Sub frmreport_all_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TabPage_gys.Select()
        ' The supplier query form is embedded at startup, so TabPage_gys already holds a control
        ' and the tab-change handler does not add a second form to it.
        Dim frmgys_Find As New frmgys_Find
        If frmgys_Find Is Nothing OrElse frmgys_Find.IsDisposed Then Exit Sub
        frmgys_Find.panmain.Visible = False
        Call frmgys_Find.Set_Window_Work_State("")
        Call Add_Frm_To_Set(TabPage_gys, frmgys_Find)
    End Sub

    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)

        ' These settings turn the form into a plain child control with no border or control box,
        ' docked to fill the whole tab page.
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        f.Dock = System.Windows.Forms.DockStyle.Fill
        ' TopLevel must be False before the form is added to a control collection, because
        ' WinForms rejects a top-level form as a child control. This line therefore has to come
        ' before Controls.Add.
        f.TopLevel = False
        Call Tb.Controls.Add(f)
        If f Is Nothing OrElse f.IsDisposed Then Exit Sub
        ' A form that is not top-level stays hidden until Show is called, even after it has been
        ' added to the page.
        f.Show()
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The caption label follows the selected tab on every change, including return visits to
        ' pages that already hold a form.
        Me.LBmain.Text = Me.TabControl1.SelectedTab.Text
        ' Only an empty page gets a new form. Once a form has been added, the count is nonzero and
        ' later selections reuse that form.
        If Me.TabControl1.SelectedTab.Controls.Count = 0 Then
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_gys.Name
                    '供应商查询
                    Dim frmgys_Find As New frmgys_Find
                    If frmgys_Find Is Nothing OrElse frmgys_Find.IsDisposed Then Exit Sub
                    frmgys_Find.panmain.Visible = False
                    Call frmgys_Find.Set_Window_Work_State("")
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmgys_Find)
                Case TabPage_jh.Name
                    '进货单查询
                    Dim f As New Frmjh_Find
                    If f Is Nothing OrElse f.IsDisposed Then Exit Sub
                    ' The purchase-order query form only has its panmain hidden. It is embedded
                    ' without the Set_Window_Work_State call that the supplier query form gets.
                    f.panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, f)
                Case TabPage_gysyfzb.Name
                    '供应采购往来明细帐
                    Dim frmreport_gyscgwlmxz As New frmreport_gysyfzb
                    If frmreport_gyscgwlmxz Is Nothing OrElse frmreport_gyscgwlmxz.IsDisposed Then Exit Sub
                    frmreport_gyscgwlmxz.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_gyscgwlmxz)
                Case TabPage_gyswlmx.Name
                    Dim frmreport_gyscgwlmxz As New frmreport_gysyfmx
                    If frmreport_gyscgwlmxz Is Nothing OrElse frmreport_gyscgwlmxz.IsDisposed Then Exit Sub
                    frmreport_gyscgwlmxz.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_gyscgwlmxz)
                Case TabPage_gyscghz.Name
                    '供应采购汇总表
                    Dim frmreport_gyshzb As New frmreport_gysghhzb
                    If frmreport_gyshzb Is Nothing OrElse frmreport_gyshzb.IsDisposed Then Exit Sub
                    frmreport_gyshzb.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_gyshzb)
                Case TabPage_gyscgmx.Name
                    '供应采购明细表
                    Dim frmreport_gysghhzb As New frmreport_gysghmxb
                    If frmreport_gysghhzb Is Nothing OrElse frmreport_gysghhzb.IsDisposed Then Exit Sub
                    frmreport_gysghhzb.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_gysghhzb)
                Case TabPage_gyscgsp.Name
                    '供应采购商品查询
                    Dim frmreport_gyssp As New frmreport_gyssp
                    If frmreport_gyssp Is Nothing OrElse frmreport_gyssp.IsDisposed Then Exit Sub
                    frmreport_gyssp.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_gyssp)
                Case TabPage_spcgjcy.Name
                    ''商品采购价差异表
                    Dim frmreport_spcgjcyb As New frmreport_spjhjcyb
                    If frmreport_spcgjcyb Is Nothing OrElse frmreport_spcgjcyb.IsDisposed Then Exit Sub
                    frmreport_spcgjcyb.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_spcgjcyb)
                Case TabPage_gysspdtb.Name
                    '供应商商品动态表
                    Dim frmreport_spzhywbb As New frmreport_spzhywbb
                    If frmreport_spzhywbb Is Nothing OrElse frmreport_spzhywbb.IsDisposed Then Exit Sub
                    ' The window text and the heading label are both set to the supplier goods
                    ' dynamics caption before the form is embedded.
                    frmreport_spzhywbb.Text = "供应商商品动态表"
                    frmreport_spzhywbb.LBmain.Text = "供应商商品动态表"
                    frmreport_spzhywbb.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_spzhywbb)
                Case TabPage_gysspkchz.Name
                    ''供应商商品库存汇总表
                    Dim frmreport_gysspkchz As New frmreport_gysspkchz
                    If frmreport_gysspkchz Is Nothing OrElse frmreport_gysspkchz.IsDisposed Then Exit Sub
                    frmreport_gysspkchz.Panmain.Visible = False
                    Call Add_Frm_To_Set(TabControl1.SelectedTab, frmreport_gysspkchz)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The designer-built controls are created first, and the icon helper is then applied to this
    ''' form.
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub
End Class
