' Hosts two child forms inside tab pages, creating each only when needed. On load the first page
' gets a frmzj_cz; later, when an empty page is selected, it gets a frmzj_cz or a frmzj_gh
' depending on which page it is. Add_Frm_To_Set embeds each one as a borderless child that fills
' its page.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Public Class frmzj_czgh

    Private Sub frmreport_all_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.TabPage_cz.Select()
        Dim f As frmzj_cz = New frmzj_cz
        If Not f Is Nothing AndAlso Not f.IsDisposed Then
            f.Panmain.Visible = False
            Me.Add_Frm_To_Set(Me.TabPage_cz, f)
        End If

    End Sub

    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection; otherwise WinForms throws.
        f.TopLevel = False
        Tb.Controls.Add(f)

        f.Show()

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        Me.LBmain.Text = Me.TabControl1.SelectedTab.Text
        ' A page that already holds a control is left alone, so each page is filled once and keeps
        ' its form across tab switches.
        If Me.TabControl1.SelectedTab.Controls.Count <> 0 Then Exit Sub

        Dim tb_name As String = TabControl1.SelectedTab.Name

        If tb_name = TabPage_cz.Name Then
            Dim f As frmzj_cz = New frmzj_cz
            If f Is Nothing OrElse f.IsDisposed Then
                Exit Sub
            End If

            f.Panmain.Visible = False
            Add_Frm_To_Set(Me.TabControl1.SelectedTab, f)

        ElseIf tb_name = TabPage_gh.Name Then
            Dim f As frmzj_gh = New frmzj_gh
            If f Is Nothing OrElse f.IsDisposed Then
                Exit Sub
            End If

            f.Panmain.Visible = False
            Add_Frm_To_Set(Me.TabControl1.SelectedTab, f)

        End If

    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
End Class
