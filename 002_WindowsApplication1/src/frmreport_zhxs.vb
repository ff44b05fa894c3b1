Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' A tabbed container form. Each tab embeds one report or query form, built the first time the tab
''' is opened.
''' </summary>
Public Class frmreport_zhxs
    ''' <summary>
    ''' The first tab is selected from the start, so SelectedIndexChanged does not fire for it; its
    ''' report is embedded here instead.
    ''' </summary>
    Private Sub frmreport_all_Load(sender As Object, e As EventArgs) Handles Me.Load
        If TabControl1.SelectedTab.Controls.Count = 0 Then Call TabControl1_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Embeds a report form in a tab as a borderless child that fills the whole page.
    ''' </summary>
    Private Sub Add_Frm_To_Set(ByRef Tb As TabPage, ByRef f As Form) '将窗口添加到选项卡
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False '窗口上的控制按钮
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        ' A form must stop being top-level before it can be added to a TabPage's controls.
        f.TopLevel = False
        Tb.Controls.Add(f)
        ' An embedded child form is not shown until Show is called.
        If Not (f Is Nothing) AndAlso Not f.IsDisposed Then f.Show()
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The header label always mirrors the selected tab's caption.
        LBmain.Text = TabControl1.SelectedTab.Text
        ' Each report is built once, when its tab is first opened; later visits reuse it.
        If TabControl1.SelectedTab.Controls.Count = 0 Then '保证打开选项卡后会自动加载窗体
            ' This variable holds the form for the tabs that share the common embedding steps
            ' after the Select.
            Dim 查子窗口 As Form
            Select Case TabControl1.SelectedTab.Name
                Case TabPage_spfind.Name
                    ' The two query tabs need extra setup before embedding, so they embed their
                    ' forms here and leave early.
                    Dim f_spfind As New frmDoc_Find
                    If f_spfind Is Nothing OrElse f_spfind.IsDisposed Then Exit Sub
                    f_spfind.panmain.Visible = False
                    f_spfind.Set_Window_Work_State("")
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_spfind)
                    Exit Sub
                Case TabPage_khfind.Name
                    Dim f_khfind As New frmkh_Find
                    If f_khfind Is Nothing OrElse f_khfind.IsDisposed Then Exit Sub
                    f_khfind.panmain.Visible = False
                    f_khfind.Set_Window_Work_State("")
                    Add_Frm_To_Set(TabControl1.SelectedTab, f_khfind)
                    Exit Sub
                Case TabPage_lsjr.Name
                    查子窗口 = New frmqt_find
                Case TabPage_pf.Name
                    查子窗口 = New frmpf_find
                Case TabPage_abc.Name
                    查子窗口 = New frmreport_saleabc
                ' Both tabs create the same report type, but each tab gets its own instance.
                Case TabPage_spxshz.Name, TabPage_storesptj.Name
                    查子窗口 = New frmreport_spxshzb
                Case TabPage_spxsmx.Name
                    查子窗口 = New frmreport_spxsmxb
                Case TabPage_year.Name
                    查子窗口 = New frmreport_xsnbb
                Case TabPage_Month.Name
                    查子窗口 = New frmreport_xsybb
                Case TabPage_day.Name
                    查子窗口 = New frmreport_xsrbb
                Case TabPage_hour.Name
                    查子窗口 = New frmreport_xsrbb_hour
                Case TabPage_spxsph.Name
                    查子窗口 = New frmreport_xsph
                Case TabPage_spxsbj.Name
                    查子窗口 = New frmreport_spxsbj
                Case TabPage_thtj.Name
                    查子窗口 = New frmreport_thtj
                Case TabPage_lshdtj.Name
                    查子窗口 = New frmreport_lshdtj
                ' An unknown tab gets nothing and stays empty.
                Case Else
                    Exit Sub
            End Select
            ' A form whose constructor closed it, such as after a failed permission check, is
            ' skipped. Its tab stays empty and is tried again the next time it is selected.
            If 查子窗口 Is Nothing OrElse 查子窗口.IsDisposed Then Exit Sub
            ' Forms without a Panmain control are embedded unchanged.
            If 查子窗口.Controls.ContainsKey("Panmain") Then 查子窗口.Controls("Panmain").Visible = False '关闭自己的背景面板
            Add_Frm_To_Set(TabControl1.SelectedTab, 查子窗口)
        End If
    End Sub
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
