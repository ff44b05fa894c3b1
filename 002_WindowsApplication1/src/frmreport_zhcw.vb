' Hosts several report forms inside the tabs of one window, embedding each as a borderless child
' form that fills its page. Load selects the first tab and embeds the business reminder form.
' After that, each tab's form is created lazily the first time the tab is selected. The tab-change
' handler builds the matching form, hides its Panmain panel, and passes it to Add_Frm_To_Set for
' embedding.
Option Compare Text

Public Class frmreport_zhcw
    Private Sub frmreport_all_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabPage_ywtx.Select()
        '业务提醒窗体作为第一个Tab加载
        Dim newfrm_ywtx As New FrmStart_Promt '业务提醒
        Add_Frm_To_Set(TabPage_ywtx, newfrm_ywtx)
    End Sub

    ''' <summary>
    ''' Clearing TopLevel is what allows a Form to be added to a TabPage's Controls. Dock Fill and
    ''' no border let it fill the page, and Show is needed because an added form stays hidden.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form)
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        f.TopLevel = False
        Tb.Controls.Add(f)
        If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Show()
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        LBmain.Text = TabControl1.SelectedTab.Text
        ' A page that already holds a form keeps it, so returning to a tab reuses that instance
        ' and its state.
        If TabControl1.SelectedTab.Controls.Count = 0 Then
            ' Option Compare Text makes these name matches case-insensitive, and a page without a
            ' matching Case stays empty.
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_ywtx.Name
                    Dim newfrm_ywtx As New FrmStart_Promt '业务提醒
                    If newfrm_ywtx Is Nothing OrElse newfrm_ywtx.IsDisposed Then Exit Sub
                    Add_Frm_To_Set(TabControl1.SelectedTab, newfrm_ywtx)
                Case TabPage_szlbtj.Name
                    Dim newfrm_szlbtj As New frmreport_szlbtj
                    If newfrm_szlbtj Is Nothing OrElse newfrm_szlbtj.IsDisposed Then Exit Sub
                    '设置不显示panel1
                    newfrm_szlbtj.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, newfrm_szlbtj)
                Case TabPage_szlbmx.Name
                    Dim newfrm_szlbmx As New frmreport_szlbmx
                    If newfrm_szlbmx Is Nothing OrElse newfrm_szlbmx.IsDisposed Then Exit Sub
                    '设置不显示panel1
                    newfrm_szlbmx.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, newfrm_szlbmx)
                Case TabPage_dpyyqk.Name
                    Dim newfrm_yyqk As New FrmReport_StoreName_Run_State
                    If newfrm_yyqk Is Nothing OrElse newfrm_yyqk.IsDisposed Then Exit Sub
                    newfrm_yyqk.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, newfrm_yyqk)
                Case TabPage_fdjgbj.Name
                    Dim newfrm_yyqk As New FrmReport_Fdjgbjb
                    If newfrm_yyqk Is Nothing OrElse newfrm_yyqk.IsDisposed Then Exit Sub
                    '设置不显示panel1
                    newfrm_yyqk.Panmain.Visible = False
                    Add_Frm_To_Set(TabControl1.SelectedTab, newfrm_yyqk)
            End Select
        End If
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub
End Class
